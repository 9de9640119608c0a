' Holds the settings of one numbered LAN port: listen port, remote port, remote IPv4 address,
' alive timeout, slave ID range, priority and an enable flag. Most setters check their value's
' range. On a bad value they keep the old value and show a message box titled with strErrTitle
' instead of throwing. The constructor builds that title from the order, so the title is ready
' before any setter can report.
Imports System.Runtime.InteropServices

Public Class clsLanPort
    Private m_Order As Byte
    Private m_BaseName As String = "LanPort"
    ''' <summary>
    ''' Assigning Nothing to a value type gives its default of 0. This puts the listen port and the
    ''' alive timeout below what their setters accept until they are set.
    ''' </summary>
    Private m_ListenPort As UInt16 = Nothing
    Private m_AliveTMout As UInt16 = Nothing
    ''' <summary>
    ''' The four octets, first octet at index 0 as RemoteIP joins them. The address starts as
    ''' 0.0.0.0.
    ''' </summary>
    Private m_RemoteIP As Byte() = {0, 0, 0, 0}
    ''' <summary>
    ''' Declared as UInt32, but the setter limits it to 1..65535.
    ''' </summary>
    Private m_RemotePort As UInt32 = Nothing
    Protected strErrTitle As String
    Private m_Piority As enmPiority
    Private m_StartSlaveID As Byte = 1
    Private m_StopSlaveID As Byte = 1
    Private m_Enable As Boolean = False

    Public Enum enmPiority As Byte
        Low = 0
        Medium = 1
        High = 2
    End Enum

    Public Property Enable() As Boolean
        Get
            Return m_Enable
        End Get
        Set(ByVal Value As Boolean)
            m_Enable = Value
        End Set
    End Property

    Public Property StartSlaveID() As Byte
        Get
            Return m_StartSlaveID
        End Get
        Set(ByVal Value As Byte)
            If (Value >= 1 And Value <= 254) Then
                m_StartSlaveID = Value
            Else
                MessageBox.Show("Error! Property StartSlaveID : Value Out Of Range = " & Value.ToString(), strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property StopSlaveID() As Byte
        Get
            Return m_StopSlaveID
        End Get
        Set(ByVal Value As Byte)
            If (Value >= 1 And Value <= 254) Then
                m_StopSlaveID = Value
            Else
                MessageBox.Show("Error! Property StopSlaveID : Value Out Of Range = " & Value.ToString(), strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Sub New(ByVal Order As Byte)
        m_Order = Order
        m_BaseName = "LanPort" & m_Order.ToString
        ' ToString is not overridden here, so the title carries the type name, then the base name
        ' such as (LanPort2), then frmMain.ProgramName.
        strErrTitle = "Error!  Obj " & ToString() & "(" & BaseName & ") - " & frmMain.ProgramName
    End Sub

    Public Property Piority() As enmPiority
        Get
            Return m_Piority
        End Get
        Set(ByVal Value As enmPiority)
            ' Only the three defined members pass. A cast value such as 5 is dropped silently,
            ' unlike the other setters, which show a message.
            If (Value >= 0 And Value <= 2) Then
                m_Piority = Value
            End If
        End Set
    End Property

    Public Property RemotePort() As UInt32
        Get
            Return m_RemotePort
        End Get
        Set(ByVal Value As UInt32)
            If (Value >= 1 AndAlso Value <= 65535) Then
                m_RemotePort = Value
            Else
                MessageBox.Show("Error! Property RemotePort : Value Out Of Range = " & Value.ToString(), strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property RemoteIPBytArr() As Byte()
        Get
            Return m_RemoteIP
        End Get
        Set(ByVal Value As Byte())
            ' Only the length is checked. The caller's array reference is stored, so later changes
            ' made through that array also change this address.
            If (Value.Length = 4) Then
                m_RemoteIP = Value
            Else
                MessageBox.Show("Error! Property RemoteIPBytArr : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property RemoteIP() As String
        Get
            Return m_RemoteIP(0).ToString & "." & _
                   m_RemoteIP(1).ToString & "." & _
                   m_RemoteIP(2).ToString & "." & _
                   m_RemoteIP(3).ToString
        End Get
        Set(ByVal Value As String)
            Dim stringArr As String() = Value.Split("."c)
            Dim intPos As Integer
            Dim stringValue As String
            Dim intVal As Integer

            ' Fewer than four parts are accepted, and only the leading octets are overwritten. For
            ' example, "10.1" changes octets 0 and 1 and keeps the last two.
            If (stringArr.Length > 4) Then
                MessageBox.Show("Error! Property RemoteIP : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
                Exit Property
            End If

            intPos = 0
            For Each stringValue In stringArr
                ' A number outside 0..255 is skipped without a message but still advances the
                ' position, so that octet keeps its old value. A non-numeric part stops the loop
                ' and leaves the octets already written changed.
                If Integer.TryParse(stringValue, intVal) Then
                    If (intVal >= 0 And intVal <= 255) Then
                        m_RemoteIP(intPos) = CByte(intVal)
                    End If
                Else
                    MessageBox.Show("Error! Property RemoteIP : Set value Incorrect(Input isn't Numeric).", strErrTitle, MessageBoxButtons.OK)
                    Exit Property
                End If
                intPos += 1
            Next
        End Set
    End Property

    Public Property AliveTMout() As UInt16
        Get
            Return m_AliveTMout
        End Get
        Set(ByVal Value As UInt16)
            ' The lower bound is 10, not 1 as for the ports. The upper check always holds for a
            ' UInt16, here and in ListenPort.
            If (Value >= 10 AndAlso Value <= 65535) Then
                m_AliveTMout = Value
            Else
                MessageBox.Show("Error! Property AliveTMout : Value Out Of Range = " & Value.ToString(), strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property ListenPort() As UInt16
        Get
            Return m_ListenPort
        End Get
        Set(ByVal Value As UInt16)
            If (Value >= 1 AndAlso Value <= 65535) Then
                m_ListenPort = Value
            Else
                MessageBox.Show("Error! Property ListenPort : Value Out Of Range = " & Value.ToString(), strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public ReadOnly Property Order() As Byte
        Get
            Return m_Order
        End Get
    End Property

    Public ReadOnly Property BaseName() As String
        Get
            Return m_BaseName
        End Get
    End Property

End Class
