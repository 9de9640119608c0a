' Holds the settings of one networked module: identity strings, IPv4 address, netmask and gateway,
' MAC address, DHCP flag, response timeout, operation mode, one serial port configuration and a
' collection of eight LAN ports. Each address is kept as a byte array and exposed twice, as the
' raw array and as dotted or colon text whose setter parses into that same array. Rejected input
' shows a message box captioned by strErrTitle instead of raising an error, so callers get no
' failure signal. SlaveIDs converts between the ports' slave ID ranges and a table indexed by
' slave ID.
Option Strict On
Option Explicit On
Option Compare Binary

Public Class clsModule
#Region "Const"
    ''' <summary>
    ''' Caption for every message box in the class, built once in the constructor from the type
    ''' name, the KeyIP and frmMain.ProgramName; it is Protected so derived classes can use it.
    ''' </summary>
    Protected strErrTitle As String
#End Region

#Region "Enumerations"
    ''' <summary>
    ''' Stored as UInt16 codes 0 to 3; the OperationMode setter accepts only this contiguous range.
    ''' </summary>
    Public Enum enmOperationMode As UInt16
        RTU_Slave = 0
        ASCII_Slave = 1
        RTU_Master = 2
        ASCII_Master = 3
    End Enum

    ''' <summary>
    ''' The UInt32 base lets EnableDHCPuint exchange the flag as 0 or 1.
    ''' </summary>
    Public Enum enmDHCP As UInt32
        Disable = 0
        Enable = 1
    End Enum
#End Region

#Region "Private variables"
	' Version protocole.
    Private m_PtcVer As String
    ' Version module.
    Private m_ModuleVer As String
    ' Nom du module.
    Private m_ModuleName As String
    ' IP Address
    Private m_IPAddress() As Byte = {0, 0, 0, 0}
    Private m_Netmask() As Byte = {0, 0, 0, 0}
    Private m_DefaultGateway() As Byte = {0, 0, 0, 0}
    ' Enable DHCP
    Private m_EnableDHCP As enmDHCP
    ''' <summary>
    ''' Starts with the clsPortCfg defaults; the PortCfg setter replaces the whole instance rather
    ''' than copying into it.
    ''' </summary>
    Private m_PortCfg As New clsPortCfg
    ''' <summary>
    ''' VB Collection of eight clsLanPort, keyed by BaseName and indexed from 1.
    ''' </summary>
    Private m_LanPorts As New Collection
    Private m_ResponseTmOut As UInt16
    Private m_Order As Byte
    Private m_KeyIP As String
    Private m_OperationMode As enmOperationMode
    ''' <summary>
    ''' Reads as all 255 until a MAC address is set.
    ''' </summary>
    Private m_MacAddress() As Byte = {255, 255, 255, 255, 255, 255}
	' Indique à la classe wrapper si l'objet est lut
    Public isReadFinish As Boolean
    Private m_Name As String
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Keeps Order and KeyIP, builds the error caption, then creates the eight LAN ports.
    ''' </summary>
    Public Sub New(ByVal Order As Byte, ByVal KeyIP As String)
        Dim LanPortOrder As Byte
        Dim pts As clsLanPort

        strErrTitle = "Error!  Obj " & Me.ToString & "(" & KeyIP & ") - " & frmMain.ProgramName
        isReadFinish = False
        Me.m_Order = Order
        Me.m_KeyIP = KeyIP

        For LanPortOrder = 1 To 8
            pts = New clsLanPort(LanPortOrder)
            ' Nothing for Before and After appends the port; Collection.Add throws on a key
            ' already present, so each BaseName must differ.
            m_LanPorts.Add(pts, pts.BaseName, Nothing, Nothing)
        Next

        isReadFinish = False
    End Sub
#End Region

#Region "Public properties"
	' Version protocole.
    Public Property ProtocolVersion() As String
        Get
            Return m_PtcVer
        End Get
        Set(ByVal Value As String)
            m_PtcVer = Value
        End Set
    End Property

	' Version module.
    Public Property ModuleVer() As String
        Get
            Return m_ModuleVer
        End Get
        Set(ByVal Value As String)
            ' Longer versions are cut to their first 8 characters, e.g. "1.02.003b7" becomes
            ' "1.02.003".
            If Value.Length > 8 Then
                m_ModuleVer = Value.Substring(0, 8)
            Else
                m_ModuleVer = (Value)
            End If

        End Set
    End Property

    ' Nom du module
	Public Property ModuleName() As String
		Get
			Return m_ModuleName
		End Get
		Set(ByVal Value As String)
            If Value.Length > 16 Then
                m_ModuleName = Value.Substring(0, 16)
            Else
                m_ModuleName = Value
            End If
        End Set
	End Property


    ''' <summary>
    ''' Getter returns a fresh table: index is a slave ID, value is the Order of the enabled port
    ''' owning it, 0 for none.
    ''' </summary>
    Public Property SlaveIDs() As Byte()
        Get
            Dim SlaveID() As Byte

            ' ReDim to 255 gives 256 entries, 0 to 255, all starting at 0.
            ReDim SlaveID(255)
            For Each pts As clsLanPort In m_LanPorts
                With pts
                    If .Enable Then
                        Dim i As Integer
                        ' Ranges are not checked for overlap, so where two enabled ports cover the
                        ' same ID the later port in the collection wins.
                        For i = .StartSlaveID To .StopSlaveID
                            SlaveID(i) = .Order
                        Next i
                    End If
                End With
            Next pts

            Return SlaveID

        End Get
        Set(ByVal Value() As Byte)
            ' Setter takes a table in the getter's form and rebuilds each enabled port's
            ' Start/Stop range; disabled ports are left as they are.
            Dim AvailableList As New Collection
            Dim ExistingList As New Collection

            For Each pts As clsLanPort In m_LanPorts
                With pts
                    If .Enable Then
                        Dim i As Integer

                        ' Searches only indices 1 to 254, so entries 0 and 255 never assign an ID.
                        i = Array.IndexOf(Value, .Order, 1, 254)

                        ' Si slave ID manquant.
                        If i = -1 Then
                            AvailableList.Add(pts)
                        Else
                            ' The first and last matches become Start and Stop; e.g. Order 2 at
                            ' indices 3, 4 and 7 gives Start 3, Stop 7, and 3, 4, 7 are marked as
                            ' taken.
                            .StartSlaveID = CByte(i)

                            .StopSlaveID = .StartSlaveID

                            ExistingList.Add(i)

                            i = i + 1

                            Do While i < 255
                                ' Searches indices i to 254 for the next match of the same Order.
                                i = Array.IndexOf(Value, .Order, i, 255 - i)
                                If i = -1 Then Exit Do
                                ExistingList.Add(i)

                                .StopSlaveID = CByte(i)
                                i = i + 1
                            Loop
                        End If
                    End If
                End With
            Next

            Dim Scan As Byte
            Dim Avaiable As Boolean
            Dim ExistingSlave As Integer

            ' Each port absent from the table gets the lowest ID from 1 not yet taken, as a
            ' single-ID range; e.g. with 1, 2 and 5 taken the first such port gets 3 and the next
            ' gets 4.
            For Each pts As clsLanPort In AvailableList
                Scan = 1
                Do
                    Avaiable = True
                    For Each ExistingSlave In ExistingList
                        If Scan = ExistingSlave Then
                            Avaiable = False
                            Exit For
                        End If
                    Next
                    If Avaiable Then
                        With pts
                            .StartSlaveID = Scan
                            .StopSlaveID = .StartSlaveID
                        End With

                        ' Marking the ID taken keeps the next unmatched port from receiving it.
                        ExistingList.Add(Scan)

                        Exit Do
                    Else
                        ' At 254 Scan becomes 255 and the loop ends; a port finding no free ID
                        ' keeps its previous range.
                        Scan = CByte(Scan + 1)
                    End If

                Loop Until Scan > 254
            Next

        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored array itself and the setter stores the caller's array, so
    ''' changes on either side show in the other; the IPAddress setter also writes into this same
    ''' array.
    ''' </summary>
    Public Property IPAddressBytArr() As Byte()
        Get
            Return m_IPAddress
        End Get
        Set(ByVal Value() As Byte)
            If Value.Length = 4 Then
                m_IPAddress = Value
            Else
                MessageBox.Show("Error! Property IPAddressBytArr : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property IPAddress() As String
        Get
            Return m_IPAddress(0).ToString & "." & _
                m_IPAddress(1).ToString & "." & _
                m_IPAddress(2).ToString & "." & _
                m_IPAddress(3).ToString
        End Get
        Set(ByVal Value As String)
            ' An empty string splits into one empty part, which is no integer and shows the
            ' message. Fewer than four parts update only the leading bytes.
            Dim arrTemp() As String = Value.Split(CChar("."))
            ' More than four parts are rejected before any byte changes.
            If arrTemp.Length > 4 Then
                MessageBox.Show("Error! Property IPAddress : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
                Exit Property
            End If

            Dim cTempVal As String
            Dim Index As Integer = 0
            Dim intValue As Integer

            For Each cTempVal In arrTemp
                If Integer.TryParse(cTempVal, intValue) Then
                    If intValue >= 0 And intValue <= 255 Then
                        m_IPAddress(Index) = CByte(intValue)
                    End If
                Else
                    ' Bytes parsed before the bad part stay written, e.g. "10.x.1.1" has already
                    ' changed byte 0.
                    MessageBox.Show("Error! Property IPAddress : Set value Incorrect(Input isn't Numeric).", strErrTitle, MessageBoxButtons.OK)
                    Exit Property
                End If
                Index += 1
            Next
        End Set
    End Property

    Public Property MacAddressBytArr() As Byte()
        Get
            Return m_MacAddress
        End Get
        Set(ByVal Value() As Byte)
            If Value.Length = 6 Then
                ' Stores the caller's array itself, as the IP array setter does.
                m_MacAddress = Value
            Else
                MessageBox.Show("Error! Property MacAddressBytArr : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property MacAddress() As String
        Get
            Return Func.BytToHex(m_MacAddress(0)) & ":" & _
                Func.BytToHex(m_MacAddress(1)) & ":" & _
                Func.BytToHex(m_MacAddress(2)) & ":" & _
                Func.BytToHex(m_MacAddress(3)) & ":" & _
                Func.BytToHex(m_MacAddress(4)) & ":" & _
                Func.BytToHex(m_MacAddress(5))
        End Get
        Set(ByVal Value As String)
            Dim arrTemp() As String = Value.Split(CChar(":"))
            ' More than six parts are rejected before any byte changes; fewer update only the
            ' leading bytes.
            If arrTemp.Length > 6 Then
                MessageBox.Show("Error! Property MacAddress : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
                Exit Property
            End If

            Dim cTempVal As String
            Dim Index As Integer = 0
            Dim intValue As Integer

            For Each cTempVal In arrTemp
                ' Each part is hex, as the getter writes it.
                If Integer.TryParse(cTempVal, Globalization.NumberStyles.HexNumber, Nothing, intValue) Then
                    ' A part above FF, such as "1FF", is skipped while Index still advances.
                    If intValue >= 0 And intValue <= 255 Then
                        m_MacAddress(Index) = CByte(intValue)
                    End If
                Else
                    MessageBox.Show("Error! Property MacAddress : Set value Incorrect(Input isn't Numeric).", strErrTitle, MessageBoxButtons.OK)
                    Exit Property
                End If
                Index += 1
            Next

        End Set
    End Property

	' operation mode.
	Public Property OperationMode() As enmOperationMode
		Get
			Return m_OperationMode
		End Get
        Set(ByVal Value As enmOperationMode)
            Select Case Value
                ' Only codes 0 to 3 are stored; an out-of-range value cast into the enum is
                ' rejected.
                Case enmOperationMode.RTU_Slave To enmOperationMode.ASCII_Master
                    m_OperationMode = Value
                Case Else
                    MessageBox.Show("Error! Property OperationMode : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End Select
        End Set
	End Property
#End Region

#Region "internal properties"
	' Ordre dans laquelle le module aparait sur le RC32
    Public ReadOnly Property Order() As Byte
        Get
            ' Set only by the constructor.
            Return m_Order
        End Get
    End Property

    Public Property KeyIP() As String
        Get
            Return m_KeyIP
        End Get
        Set(ByVal Value As String)
            m_KeyIP = Value
        End Set
    End Property

    Public Property ResponseTmOut() As UInt16
        Get
            Return m_ResponseTmOut
        End Get
        Set(ByVal Value As UInt16)
            ' Accepts 10 to 50000 inclusive; until a valid set, the value is 0.
            If Value >= 10 AndAlso Value <= 50000 Then
                m_ResponseTmOut = Value
            Else
                MessageBox.Show("Error! Property ResponseTmOut : Value Out Of Range = " & Value.ToString, strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property PortCfg() As clsPortCfg
        Get
            Return m_PortCfg
        End Get
        Set(ByVal Value As clsPortCfg)
            m_PortCfg = Value
        End Set
    End Property


    Public Property EnableDHCP() As enmDHCP
        Get
            Return m_EnableDHCP
        End Get
        Set(ByVal Value As enmDHCP)
            m_EnableDHCP = Value
        End Set
    End Property

    Public Property EnableDHCPuint() As UInt32
        Get
            ' A flag value other than 0 or 1 matches no case and the getter returns the default 0.
            Select Case m_EnableDHCP
                Case enmDHCP.Disable : Return 0
                Case enmDHCP.Enable : Return 1
            End Select
        End Get
        Set(ByVal Value As UInt32)
            ' Only 0 and 1 are accepted.
            If Value = 0 Then
                m_EnableDHCP = enmDHCP.Disable
            ElseIf Value = 1 Then
                m_EnableDHCP = enmDHCP.Enable
            Else
                MessageBox.Show("Error! Property EnableDHCPuint32 : Set value Incorrect.", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property DefaultGatewayBytArr() As Byte()
        Get
            Return m_DefaultGateway
        End Get
        Set(ByVal Value() As Byte)
            If Value.Length = 4 Then
                ' Stores the caller's array itself, as the IP array setter does.
                m_DefaultGateway = Value
            Else
                MessageBox.Show("Error! Property DefaultGatewayBytArr : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property DefaultGateway() As String
        Get
            Return m_DefaultGateway(0).ToString & "." & _
                   m_DefaultGateway(1).ToString & "." & _
                   m_DefaultGateway(2).ToString & "." & _
                   m_DefaultGateway(3).ToString
        End Get
        Set(ByVal Value As String)
            ' Parsed by the same rules as the IPAddress setter: more than four parts reject,
            ' out-of-range parts are skipped, a non-numeric part stops with earlier bytes written.
            Dim arrTemp() As String = Value.Split(CChar("."))
            If arrTemp.Length > 4 Then
                MessageBox.Show("Error! Property DefaultGateway : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
                Exit Property
            End If

            Dim cTempVal As String
            Dim Index As Integer = 0
            Dim intValue As Integer

            For Each cTempVal In arrTemp
                If Integer.TryParse(cTempVal, intValue) Then
                    If intValue >= 0 And intValue <= 255 Then
                        m_DefaultGateway(Index) = CByte(intValue)
                    End If
                Else
                    MessageBox.Show("Error! Property DefaultGateway : Set value Incorrect(Input isn't Numeric).", strErrTitle, MessageBoxButtons.OK)
                    Exit Property
                End If
                Index += 1
            Next
        End Set
    End Property

    Public Property NetmaskBytArr() As Byte()
        Get
            Return m_Netmask
        End Get
        Set(ByVal Value() As Byte)
            If Value.Length = 4 Then
                ' Stores the caller's array itself, as the IP array setter does.
                m_Netmask = Value
            Else
                MessageBox.Show("Error! Property NetmaskBytArr : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property Netmask() As String
        Get
            Return m_Netmask(0).ToString & "." & _
                   m_Netmask(1).ToString & "." & _
                   m_Netmask(2).ToString & "." & _
                   m_Netmask(3).ToString
        End Get
        Set(ByVal Value As String)
            ' Parsed by the same rules as the IPAddress setter.
            Dim arrTemp() As String = Value.Split(CChar("."))
            If arrTemp.Length > 4 Then
                MessageBox.Show("Error! Property Netmask : Set value Incorrect(Dimension incorrect).", strErrTitle, MessageBoxButtons.OK)
                Exit Property
            End If

            Dim cTempVal As String
            Dim Index As Integer = 0
            Dim intValue As Integer

            For Each cTempVal In arrTemp
                If Integer.TryParse(cTempVal, intValue) Then
                    If intValue >= 0 And intValue <= 255 Then
                        m_Netmask(Index) = CByte(intValue)
                    End If
                Else
                    MessageBox.Show("Error! Property Netmask : Set value Incorrect(Input isn't Numeric).", strErrTitle, MessageBoxButtons.OK)
                    Exit Property
                End If
                Index += 1
            Next
        End Set
    End Property

    Public ReadOnly Property LanPorts() As Collection
        Get
            Return m_LanPorts
        End Get
    End Property

    Public ReadOnly Property LanPorts(ByVal Index As Integer) As clsLanPort
        Get
            ' Collection indices start at 1, so 1 to 8 reach the ports in creation order; other
            ' indices make Collection.Item throw.
            Return CType(m_LanPorts.Item(Index), clsLanPort)
        End Get
    End Property

    Public ReadOnly Property LanPorts(ByVal Key As String) As clsLanPort
        Get
            ' Looks a port up by its BaseName; an unknown key makes Collection.Item throw.
            Return CType(m_LanPorts.Item(Key), clsLanPort)
        End Get
    End Property

    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal Value As String)
            ' Longer names are cut to their first 16 characters, as in ModuleName.
            If Value.Length > 16 Then
                m_Name = Value.Substring(0, 16)
            Else
                m_Name = (Value)
            End If
        End Set
    End Property

#End Region

End Class
