''' <summary>
''' IP address entry box. Text is the dotted address; IsValid tells whether it is a well-formed IPv4
''' address and IsReadOnly locks editing.
''' </summary>
Public Class IPAddress
    Inherits TextBox

    Public Property IsReadOnly() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            MyBase.ReadOnly = Value
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean
        Get
            Dim parts() As String = Text.Split("."c)
            Dim octet As Byte
            If parts.Length <> 4 Then Return False
            For Each part As String In parts
                If Not Byte.TryParse(part, Globalization.NumberStyles.None, Nothing, octet) Then Return False
            Next
            Return True
        End Get
    End Property
End Class
