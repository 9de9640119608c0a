' Edits the settings of one module in a form. The constructor groups the eight rows of per-port
' controls into arrays and wraps each row in a clsLanCtrl stored in LanCtrls, reached by position
' 1 to 8. On load, an XML file decides whether the MAC fields are editable, and then RefreshDetail
' copies the module's network, serial, operation-mode and LAN-port values into the controls.
' SaveDetail copies them back, so both methods must keep the same mapping between combo box
' indexes and module values. The module passed to New is shared state that both methods read and
' write.
Imports System.Xml
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    Public ReadOnly Property LanCtrls() As Collection
        Get
            Return m_LanCtrls
        End Get
    End Property
    ''' <summary>
    ''' A VB Collection is indexed from 1, so Index 1 returns the first port's control row, not the
    ''' second.
    ''' </summary>
    Public ReadOnly Property LanCtrls(ByVal Index As Integer) As clsLanCtrl
        Get
            Return m_LanCtrls(Index)
        End Get
    End Property
    Public ReadOnly Property LanCtrls(ByVal Key As String) As clsLanCtrl
        Get
            Return m_LanCtrls(Key)
        End Get
    End Property



    ''' <summary>
    ''' Needs mduSelected set and the LanCtrls rows built, which the constructor does before Load
    ''' runs this method.
    ''' </summary>
    Private Sub RefreshDetail()
        With mduSelected

            Select Case .EnableDHCP
                Case clsModule.enmDHCP.Disable
                    Me.pnlOnDHCP.Enabled = True
                    ipdIP.Text = .IPAddress
                    ipdNet.Text = .Netmask
                    ipdDefg.Text = .DefaultGateway
                Case clsModule.enmDHCP.Enable
                    Me.pnlOnDHCP.Enabled = False
                    ipdIP.Text = "0.0.0.0"
                    ipdNet.Text = "0.0.0.0"
                    ipdDefg.Text = "0.0.0.0"
            End Select

            txtName.Text = .Name
            ' The DHCP enum value is used directly as the combo index, so the combo's item order
            ' must match the enum.
            cmbDhcp.SelectedIndex = .EnableDHCP
            nudRTO.Value = .ResponseTmOut
            lblMduName.Text = .ModuleName
            lblMduVer.Text = .ModuleVer
            Dim intInd As Integer
            For intInd = 0 To 5
                ' Six boxes, one per MAC byte, each filled with that byte's hex text.
                txtMac(intInd).Text = BytToHex(.MacAddressBytArr(intInd))
            Next

            ' Two combos encode the mode: cmbOpmTyp 0 is master and 1 is slave, while cmbOpmPoc 0
            ' is RTU and 1 is ASCII. For example, RTU_Slave gives 1 and 0. SaveDetail decodes the
            ' same pairs.
            Select Case .OperationMode
                Case clsModule.enmOperationMode.ASCII_Master
                    cmbOpmTyp.SelectedIndex = 0
                    cmbOpmPoc.SelectedIndex = 1
                Case clsModule.enmOperationMode.ASCII_Slave
                    cmbOpmTyp.SelectedIndex = 1
                    cmbOpmPoc.SelectedIndex = 1
                Case clsModule.enmOperationMode.RTU_Master
                    cmbOpmTyp.SelectedIndex = 0
                    cmbOpmPoc.SelectedIndex = 0
                Case clsModule.enmOperationMode.RTU_Slave
                    cmbOpmTyp.SelectedIndex = 1
                    cmbOpmPoc.SelectedIndex = 0
            End Select

        End With

        ' Each serial setting is stored as the index of its combo item, so the values copy across
        ' unchanged.
        With mduSelected.PortCfg

            Me.cmbBaudRate.SelectedIndex = .BaudRate
            Me.cmbDataBit.SelectedIndex = .DataBit
            Me.cmbParity.SelectedIndex = .Parity
            Me.cmbStopBit.SelectedIndex = .StopBit
            Me.cmbFlow.SelectedIndex = .Flow
            Me.cmbSIf.SelectedIndex = .TypCon

        End With

        Dim lanPart As clsLanPort
        Dim lanCtrl As clsLanCtrl
        For Each lanPart In mduSelected.LanPorts
            With lanPart
                ' A port's Order acts as the 1-based position of its control row in LanCtrls.
                lanCtrl = Me.LanCtrls(.Order)
                lanCtrl.nudLsp.Value = .ListenPort
                lanCtrl.nudRPort.Value = .RemotePort
                lanCtrl.ipdRIP.Text = .RemoteIP
                lanCtrl.nudStSlv.Value = .StartSlaveID
                lanCtrl.nudSpSlv.Value = .StopSlaveID
                lanCtrl.cmbPio.SelectedIndex = .Piority
                lanCtrl.nudATO.Value = .AliveTMout
            End With
        Next

        Dim bytEn As Byte
        ' Starts at the port count and stops at the first disabled port in iteration order. Order
        ' - 1 is then the number of ports enabled before it.
        bytEn = mduSelected.LanPorts.Count
        Dim lpEnable As clsLanPort
        For Each lpEnable In mduSelected.LanPorts
            With lpEnable
                If Not (.Enable) Then
                    bytEn = .Order - 1
                    Exit For
                End If
            End With
        Next
        ' The combo is zero-based for counts starting at one. For example, with port 4 the first
        ' disabled, bytEn is 3 and the index is 2. A bytEn of 0 is clamped to index 0, which
        ' SaveDetail reads back as one enabled port.
        Me.cmbEnbNum.SelectedIndex = IIf(bytEn = 0, 0, bytEn - 1)

        'Clear backcolor of netupdattown
        Dim ndupPort As NumericUpDown
        ' Resets all eight listen-port boxes, not only those of the module's ports.
        For Each ndupPort In Me.nudLsp
            ndupPort.BackColor = Color.White
        Next
    End Sub
    Private Sub SaveDetail()

        With Me.mduSelected

            ' Tests the item text rather than the index, so the items must read exactly Disable
            ' and Enable. Under Enable the stored addresses stay as they were.
            Select Case Me.cmbDhcp.Text
                Case "Disable"
                    With Me.mduSelected
                        .IPAddress = Me.ipdIP.Text
                        .Netmask = Me.ipdNet.Text
                        .DefaultGateway = Me.ipdDefg.Text
                    End With
                Case "Enable"
                    '// Do nothing, because module automatically
                    '// assigns IP|Netmask|Gateway to Device.
            End Select
            .Name = Me.txtName.Text
            .EnableDHCP = Me.cmbDhcp.SelectedIndex
            .ResponseTmOut = Me.nudRTO.Value


            ' If either combo has no selection (-1), no branch matches and OperationMode keeps its
            ' old value.
            If cmbOpmTyp.SelectedIndex = 0 And cmbOpmPoc.SelectedIndex = 1 Then
                .OperationMode = clsModule.enmOperationMode.ASCII_Master
            ElseIf cmbOpmTyp.SelectedIndex = 1 And cmbOpmPoc.SelectedIndex = 1 Then
                .OperationMode = clsModule.enmOperationMode.ASCII_Slave
            ElseIf cmbOpmTyp.SelectedIndex = 0 And cmbOpmPoc.SelectedIndex = 0 Then
                .OperationMode = clsModule.enmOperationMode.RTU_Master
            ElseIf cmbOpmTyp.SelectedIndex = 1 And cmbOpmPoc.SelectedIndex = 0 Then
                .OperationMode = clsModule.enmOperationMode.RTU_Slave
            End If
        End With

        With Me.mduSelected.PortCfg

            .BaudRate = Me.cmbBaudRate.SelectedIndex
            .DataBit = Me.cmbDataBit.SelectedIndex
            .Parity = Me.cmbParity.SelectedIndex
            .StopBit = Me.cmbStopBit.SelectedIndex
            .Flow = Me.cmbFlow.SelectedIndex
            .TypCon = Me.cmbSIf.SelectedIndex

        End With

        Dim lanPart As clsLanPort
        Dim lanCtrl As clsLanCtrl
        Dim bytNumPEn As Byte

        ' Turns the zero-based combo index back into a count of enabled ports.
        bytNumPEn = Me.cmbEnbNum.SelectedIndex + 1
        For Each lanPart In Me.mduSelected.LanPorts
            With lanPart
                lanCtrl = Me.LanCtrls(.Order)
                .ListenPort = lanCtrl.nudLsp.Value
                .RemotePort = lanCtrl.nudRPort.Value
                .RemoteIP = lanCtrl.ipdRIP.Text
                .StartSlaveID = lanCtrl.nudStSlv.Value
                .StopSlaveID = lanCtrl.nudSpSlv.Value
                .Piority = lanCtrl.cmbPio.SelectedIndex
                .AliveTMout = lanCtrl.nudATO.Value

                ' Ports are enabled from Order 1 upward. For example, index 2 gives 3, so ports 1
                ' to 3 are enabled and 4 to 8 disabled.
                If (.Order > bytNumPEn) Then
                    .Enable = False
                Else
                    .Enable = True
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' InitializeComponent must run first, because the arrays below refer to the designer-created
    ''' controls.
    ''' </summary>
    Public Sub New(ByVal ModuleSelected As clsModule)
        InitializeComponent()
        Me.Text = "Set Config - " & frmMain.ProgramName
        mduSelected = ModuleSelected
        With Me
            ' Each array holds one kind of control across the eight port rows, so element i of
            ' every array belongs to port i + 1.
            .nudLsp = New NumericUpDown() {nudLsp1, nudLsp2, nudLsp3, nudLsp4, nudLsp5, nudLsp6, nudLsp7, nudLsp8}
            .nudATO = New NumericUpDown() {nudATO1, nudATO2, nudATO3, nudATO4, nudATO5, nudATO6, nudATO7, nudATO8}
            .nudRPort = New NumericUpDown() {nudRPort1, nudRPort2, nudRPort3, nudRPort4, nudRPort5, nudRPort6, nudRPort7, nudRPort8}
            .ipdRIP = New IPAddress() {ipdRIP1, ipdRIP2, ipdRIP3, ipdRIP4, ipdRIP5, ipdRIP6, ipdRIP7, ipdRIP8}
            .cmbPio = New ComboBox() {cmbPio1, cmbPio2, cmbPio3, cmbPio4, cmbPio5, cmbPio6, cmbPio7, cmbPio8}
            .nudStSlv = New System.Windows.Forms.NumericUpDown() {nudStSlv1, nudStSlv2, nudStSlv3, nudStSlv4, nudStSlv5, nudStSlv6, nudStSlv7, nudStSlv8}
            .nudSpSlv = New System.Windows.Forms.NumericUpDown() {nudSpSlv1, nudSpSlv2, nudSpSlv3, nudSpSlv4, nudSpSlv5, nudSpSlv6, nudSpSlv7, nudSpSlv8}
            .lblMst = New Label() {lblMst1, lblMst2, lblMst3, lblMst4, lblMst5 _
            , lblMst6, lblMst7, lblMst8}
            .lblTo = New Label() {lblTo1, lblTo2, lblTo3, lblTo4, lblTo5, lblTo6 _
             , lblTo7, lblTo8}
            .lblSlv = New Label() {lblSlv1, lblSlv2, lblSlv3, lblSlv4, lblSlv5 _
            , lblSlv6, lblSlv7, lblSlv8}

            .txtMac = New TextBox() {txtMac1, txtMac2, txtMac3, txtMac4, txtMac5, txtMac6}

        End With

        Dim bytCtlInd As Byte
        ' Rows are added in order with numbers 1 to 8, so a row's Collection position equals its
        ' port Order.
        For bytCtlInd = 0 To 7

            Me.LanCtrls.Add(New clsLanCtrl(bytCtlInd + 1, Me.ipdRIP(bytCtlInd), Me.nudRPort(bytCtlInd) _
            , Me.nudStSlv(bytCtlInd), Me.nudSpSlv(bytCtlInd), Me.nudLsp(bytCtlInd) _
            , Me.cmbPio(bytCtlInd), Me.nudATO(bytCtlInd), Me.lblMst(bytCtlInd) _
            , Me.lblTo(bytCtlInd), Me.lblSlv(bytCtlInd)))
        Next
    End Sub

    ''' <summary>
    ''' The // XPath searches the whole document, and a match counts only when it is an element.
    ''' </summary>
    Private Function IsAvaliableTag(ByVal xmlDoc As XmlNode, ByVal strTag As String) As Boolean
        Dim xmlNode As XmlNode
        xmlNode = xmlDoc.SelectSingleNode("//" & strTag)

        If Not xmlNode Is Nothing And TypeOf (xmlNode) Is XmlElement Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns Nothing when a later tag is missing, and an empty string when the first tag is
    ''' missing or only one tag is given. Only the last tag's text is returned, trimmed of the
    ''' newline WriteLine adds.
    ''' </summary>
    Private Function ReadTag(ByVal xmlDoc As XmlDocument, ByVal ParamArray strTags As String()) As String
        Dim strTempStatement As IO.StringWriter
        Dim ndeParentNode As XmlNode

        strTempStatement = New IO.StringWriter

        ' Only the first tag is searched anywhere in the document. Each later tag must be a direct
        ' child of the one before, as in ZALDEDOR, Common, Inner.
        ndeParentNode = xmlDoc.SelectSingleNode("//" & strTags(0))
        If Not ndeParentNode Is Nothing And TypeOf (ndeParentNode) Is XmlElement Then
            Dim intStep As UInteger = 0
            Dim childToRead As String
            Dim ndeChildNode As XmlNode

            For Each childToRead In strTags
                ' Step 0 is skipped because the first tag was already found by the document-wide
                ' search.
                If intStep > 0 Then
                    ndeChildNode = ndeParentNode.SelectSingleNode(strTags(intStep))
                    If Not ndeChildNode Is Nothing And TypeOf (ndeChildNode) Is XmlElement Then

                        If intStep = UBound(strTags) Then
                            strTempStatement.WriteLine(ndeChildNode.InnerText)
                        Else
                            ' Descends one level so the next tag is looked up under this node.
                            ndeParentNode = ndeChildNode
                        End If

                    Else
                        strTempStatement.Close()
                        Return Nothing
                    End If
                End If
                intStep += 1
            Next
        End If
        strTempStatement.Close()
        Return strTempStatement.ToString.Trim()
    End Function

    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The file is read from the program's own folder; MAC editing is unlocked only when
        ' ZALDEDOR, Common, Inner reads ON.
        Dim strConfigFile As String = My.Application.Info.DirectoryPath & "\" & "Initial.cnf"
        Dim xmlConfig As XmlDocument
        Dim blnIsTUAM As Boolean
        xmlConfig = New XmlDocument
        ' Keeps the loader from fetching external resources that the file references.
        xmlConfig.XmlResolver = Nothing
        blnIsTUAM = False
        If My.Computer.FileSystem.FileExists(strConfigFile) Then
            Try
                ' A missing file, or any read or parse error, leaves the MAC fields read-only.
                xmlConfig.Load(strConfigFile)
                If IsAvaliableTag(xmlConfig, "ZALDEDOR") Then

                    Dim strReadTemp As String = ""
                    strReadTemp = ReadTag(xmlConfig, "ZALDEDOR", "Common", "Inner")
                    ' ReadTag can return Nothing here, which is not equal to ON, so it counts as
                    ' off.
                    If (strReadTemp = "ON") Then
                        blnIsTUAM = True
                    Else
                        blnIsTUAM = False
                    End If
                End If
            Catch ex As Exception
                blnIsTUAM = False
            End Try
        End If


        If blnIsTUAM Then
            btnWrMac.Visible = True
            txtMac1.ReadOnly = False
            txtMac2.ReadOnly = False
            txtMac3.ReadOnly = False
            txtMac4.ReadOnly = False
            txtMac5.ReadOnly = False
            txtMac6.ReadOnly = False

        Else
            btnWrMac.Visible = False
            txtMac1.ReadOnly = True
            txtMac2.ReadOnly = True
            txtMac3.ReadOnly = True
            txtMac4.ReadOnly = True
            txtMac5.ReadOnly = True
            txtMac6.ReadOnly = True
        End If
        ' Runs last so the controls show the module's values under the access just chosen.
        Me.RefreshDetail()
    End Sub

End Class
