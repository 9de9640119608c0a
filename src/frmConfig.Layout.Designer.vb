Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbcCfg = New System.Windows.Forms.TabControl
        Me.tbpNetwork = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlOnDHCP = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ipdDefg = New RC32.IPAddress
        Me.Label7 = New System.Windows.Forms.Label
        Me.ipdNet = New RC32.IPAddress
        Me.ipdIP = New RC32.IPAddress
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbDhcp = New System.Windows.Forms.ComboBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.tbpSerial = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbl2 = New System.Windows.Forms.Label
        Me.cmbSIf = New System.Windows.Forms.ComboBox
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cmbDataBit = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.cmbFlow = New System.Windows.Forms.ComboBox
        Me.cmbStopBit = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbpMode = New System.Windows.Forms.TabPage
        Me.cmbEnbNum = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbOpmTyp = New System.Windows.Forms.ComboBox
        Me.cmbOpmPoc = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.tbcSet = New System.Windows.Forms.TabControl
        Me.tbpSlv = New System.Windows.Forms.TabPage
        Me.Label24 = New System.Windows.Forms.Label
        Me.nudATO8 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio8 = New System.Windows.Forms.ComboBox
        Me.nudATO7 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio7 = New System.Windows.Forms.ComboBox
        Me.nudATO6 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio6 = New System.Windows.Forms.ComboBox
        Me.nudATO5 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio5 = New System.Windows.Forms.ComboBox
        Me.nudATO4 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio4 = New System.Windows.Forms.ComboBox
        Me.nudATO3 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio3 = New System.Windows.Forms.ComboBox
        Me.nudATO2 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio2 = New System.Windows.Forms.ComboBox
        Me.lblSlv8 = New System.Windows.Forms.Label
        Me.lblSlv7 = New System.Windows.Forms.Label
        Me.lblSlv6 = New System.Windows.Forms.Label
        Me.lblSlv5 = New System.Windows.Forms.Label
        Me.lblSlv4 = New System.Windows.Forms.Label
        Me.lblSlv3 = New System.Windows.Forms.Label
        Me.lblSlv2 = New System.Windows.Forms.Label
        Me.lblSlv1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.nudATO1 = New System.Windows.Forms.NumericUpDown
        Me.cmbPio1 = New System.Windows.Forms.ComboBox
        Me.nudLsp7 = New System.Windows.Forms.NumericUpDown
        Me.nudLsp1 = New System.Windows.Forms.NumericUpDown
        Me.nudLsp4 = New System.Windows.Forms.NumericUpDown
        Me.nudLsp6 = New System.Windows.Forms.NumericUpDown
        Me.nudLsp2 = New System.Windows.Forms.NumericUpDown
        Me.nudLsp8 = New System.Windows.Forms.NumericUpDown
        Me.nudLsp5 = New System.Windows.Forms.NumericUpDown
        Me.nudLsp3 = New System.Windows.Forms.NumericUpDown
        Me.tbpMst = New System.Windows.Forms.TabPage
        Me.lblTo8 = New System.Windows.Forms.Label
        Me.lblTo7 = New System.Windows.Forms.Label
        Me.lblTo6 = New System.Windows.Forms.Label
        Me.lblTo5 = New System.Windows.Forms.Label
        Me.lblTo4 = New System.Windows.Forms.Label
        Me.lblTo3 = New System.Windows.Forms.Label
        Me.lblTo2 = New System.Windows.Forms.Label
        Me.lblTo1 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.nudSpSlv8 = New System.Windows.Forms.NumericUpDown
        Me.nudSpSlv7 = New System.Windows.Forms.NumericUpDown
        Me.nudSpSlv6 = New System.Windows.Forms.NumericUpDown
        Me.nudSpSlv5 = New System.Windows.Forms.NumericUpDown
        Me.nudSpSlv4 = New System.Windows.Forms.NumericUpDown
        Me.nudSpSlv3 = New System.Windows.Forms.NumericUpDown
        Me.nudSpSlv2 = New System.Windows.Forms.NumericUpDown
        Me.nudSpSlv1 = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.nudStSlv8 = New System.Windows.Forms.NumericUpDown
        Me.nudStSlv7 = New System.Windows.Forms.NumericUpDown
        Me.nudStSlv6 = New System.Windows.Forms.NumericUpDown
        Me.nudStSlv5 = New System.Windows.Forms.NumericUpDown
        Me.nudStSlv4 = New System.Windows.Forms.NumericUpDown
        Me.nudStSlv3 = New System.Windows.Forms.NumericUpDown
        Me.nudStSlv2 = New System.Windows.Forms.NumericUpDown
        Me.nudStSlv1 = New System.Windows.Forms.NumericUpDown
        Me.ipdRIP8 = New RC32.IPAddress
        Me.ipdRIP7 = New RC32.IPAddress
        Me.ipdRIP6 = New RC32.IPAddress
        Me.ipdRIP5 = New RC32.IPAddress
        Me.ipdRIP4 = New RC32.IPAddress
        Me.ipdRIP3 = New RC32.IPAddress
        Me.ipdRIP2 = New RC32.IPAddress
        Me.ipdRIP1 = New RC32.IPAddress
        Me.lblMst8 = New System.Windows.Forms.Label
        Me.nudRPort8 = New System.Windows.Forms.NumericUpDown
        Me.lblMst7 = New System.Windows.Forms.Label
        Me.nudRPort7 = New System.Windows.Forms.NumericUpDown
        Me.lblMst6 = New System.Windows.Forms.Label
        Me.nudRPort6 = New System.Windows.Forms.NumericUpDown
        Me.lblMst5 = New System.Windows.Forms.Label
        Me.nudRPort5 = New System.Windows.Forms.NumericUpDown
        Me.lblMst4 = New System.Windows.Forms.Label
        Me.nudRPort4 = New System.Windows.Forms.NumericUpDown
        Me.lblMst3 = New System.Windows.Forms.Label
        Me.nudRPort3 = New System.Windows.Forms.NumericUpDown
        Me.lblMst2 = New System.Windows.Forms.Label
        Me.nudRPort2 = New System.Windows.Forms.NumericUpDown
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.lblMst1 = New System.Windows.Forms.Label
        Me.nudRPort1 = New System.Windows.Forms.NumericUpDown
        Me.tbpModbus = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.nudRTO = New System.Windows.Forms.NumericUpDown
        Me.tbpAbout = New System.Windows.Forms.TabPage
        Me.btnWrMac = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtMac1 = New System.Windows.Forms.TextBox
        Me.txtMac6 = New System.Windows.Forms.TextBox
        Me.txtMac2 = New System.Windows.Forms.TextBox
        Me.txtMac5 = New System.Windows.Forms.TextBox
        Me.txtMac3 = New System.Windows.Forms.TextBox
        Me.txtMac4 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblMduName = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblMduVer = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnRead = New System.Windows.Forms.Button
        Me.btnWrite = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tbcCfg.SuspendLayout()
        Me.tbpNetwork.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlOnDHCP.SuspendLayout()
        Me.tbpSerial.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tbpMode.SuspendLayout()
        Me.tbcSet.SuspendLayout()
        Me.tbpSlv.SuspendLayout()
        CType(Me.nudATO8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATO7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATO6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATO5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATO4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATO3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATO1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLsp3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpMst.SuspendLayout()
        CType(Me.nudSpSlv8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpSlv7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpSlv6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpSlv5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpSlv4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpSlv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpSlv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpSlv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStSlv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRPort1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpModbus.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudRTO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAbout.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbcCfg
        '
        Me.tbcCfg.Controls.Add(Me.tbpNetwork)
        Me.tbcCfg.Controls.Add(Me.tbpSerial)
        Me.tbcCfg.Controls.Add(Me.tbpMode)
        Me.tbcCfg.Controls.Add(Me.tbpModbus)
        Me.tbcCfg.Controls.Add(Me.tbpAbout)
        Me.tbcCfg.Location = New System.Drawing.Point(3, 9)
        Me.tbcCfg.Name = "tbcCfg"
        Me.tbcCfg.SelectedIndex = 0
        Me.tbcCfg.Size = New System.Drawing.Size(391, 323)
        Me.tbcCfg.TabIndex = 0
        '
        'tbpNetwork
        '
        Me.tbpNetwork.BackColor = System.Drawing.Color.LightGray
        Me.tbpNetwork.Controls.Add(Me.Panel2)
        Me.tbpNetwork.Location = New System.Drawing.Point(4, 22)
        Me.tbpNetwork.Name = "tbpNetwork"
        Me.tbpNetwork.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpNetwork.Size = New System.Drawing.Size(383, 297)
        Me.tbpNetwork.TabIndex = 1
        Me.tbpNetwork.Text = "Network"
        Me.tbpNetwork.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.pnlOnDHCP)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cmbDhcp)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Location = New System.Drawing.Point(48, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(286, 223)
        Me.Panel2.TabIndex = 78
        '
        'pnlOnDHCP
        '
        Me.pnlOnDHCP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOnDHCP.Controls.Add(Me.Label5)
        Me.pnlOnDHCP.Controls.Add(Me.Label6)
        Me.pnlOnDHCP.Controls.Add(Me.ipdDefg)
        Me.pnlOnDHCP.Controls.Add(Me.Label7)
        Me.pnlOnDHCP.Controls.Add(Me.ipdNet)
        Me.pnlOnDHCP.Controls.Add(Me.ipdIP)
        Me.pnlOnDHCP.Enabled = False
        Me.pnlOnDHCP.Location = New System.Drawing.Point(0, 94)
        Me.pnlOnDHCP.Name = "pnlOnDHCP"
        Me.pnlOnDHCP.Size = New System.Drawing.Size(286, 129)
        Me.pnlOnDHCP.TabIndex = 79
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(20, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "IP Address"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(20, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Net Mask"
        '
        'ipdDefg
        '
        Me.ipdDefg.IsReadOnly = False
        Me.ipdDefg.Location = New System.Drawing.Point(121, 78)
        Me.ipdDefg.Name = "ipdDefg"
        Me.ipdDefg.Size = New System.Drawing.Size(111, 21)
        Me.ipdDefg.TabIndex = 79
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(20, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "Default Gateway"
        '
        'ipdNet
        '
        Me.ipdNet.IsReadOnly = False
        Me.ipdNet.Location = New System.Drawing.Point(121, 44)
        Me.ipdNet.Name = "ipdNet"
        Me.ipdNet.Size = New System.Drawing.Size(111, 21)
        Me.ipdNet.TabIndex = 77
        '
        'ipdIP
        '
        Me.ipdIP.IsReadOnly = False
        Me.ipdIP.Location = New System.Drawing.Point(121, 10)
        Me.ipdIP.Name = "ipdIP"
        Me.ipdIP.Size = New System.Drawing.Size(111, 21)
        Me.ipdIP.TabIndex = 75
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(20, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Module Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(20, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 77
        Me.Label9.Text = "DHCP"
        '
        'cmbDhcp
        '
        Me.cmbDhcp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDhcp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDhcp.FormattingEnabled = True
        Me.cmbDhcp.Items.AddRange(New Object() {"Disable", "Enable"})
        Me.cmbDhcp.Location = New System.Drawing.Point(121, 67)
        Me.cmbDhcp.Name = "cmbDhcp"
        Me.cmbDhcp.Size = New System.Drawing.Size(59, 21)
        Me.cmbDhcp.TabIndex = 68
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(121, 33)
        Me.txtName.MaxLength = 16
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(146, 20)
        Me.txtName.TabIndex = 67
        Me.txtName.Text = "OOOOOOOOOOOOOOOO"
        '
        'tbpSerial
        '
        Me.tbpSerial.BackColor = System.Drawing.Color.LightGray
        Me.tbpSerial.Controls.Add(Me.Panel3)
        Me.tbpSerial.Location = New System.Drawing.Point(4, 22)
        Me.tbpSerial.Name = "tbpSerial"
        Me.tbpSerial.Size = New System.Drawing.Size(383, 297)
        Me.tbpSerial.TabIndex = 2
        Me.tbpSerial.Text = "Serial"
        Me.tbpSerial.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.lbl2)
        Me.Panel3.Controls.Add(Me.cmbSIf)
        Me.Panel3.Controls.Add(Me.cmbBaudRate)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.cmbDataBit)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.cmbParity)
        Me.Panel3.Controls.Add(Me.cmbFlow)
        Me.Panel3.Controls.Add(Me.cmbStopBit)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Location = New System.Drawing.Point(72, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(238, 188)
        Me.Panel3.TabIndex = 90
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.ForeColor = System.Drawing.Color.Blue
        Me.lbl2.Location = New System.Drawing.Point(33, 26)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(58, 13)
        Me.lbl2.TabIndex = 82
        Me.lbl2.Text = "Baud Rate"
        '
        'cmbSIf
        '
        Me.cmbSIf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSIf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSIf.FormattingEnabled = True
        Me.cmbSIf.Items.AddRange(New Object() {"RS-422", "RS-485"})
        Me.cmbSIf.Location = New System.Drawing.Point(127, 123)
        Me.cmbSIf.Name = "cmbSIf"
        Me.cmbSIf.Size = New System.Drawing.Size(69, 21)
        Me.cmbSIf.TabIndex = 88
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Items.AddRange(New Object() {"4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(127, 23)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(81, 21)
        Me.cmbBaudRate.TabIndex = 78
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(33, 126)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 13)
        Me.Label29.TabIndex = 89
        Me.Label29.Text = "Serial Interface"
        '
        'cmbDataBit
        '
        Me.cmbDataBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDataBit.FormattingEnabled = True
        Me.cmbDataBit.Items.AddRange(New Object() {"7 Bit", "8 Bit"})
        Me.cmbDataBit.Location = New System.Drawing.Point(127, 48)
        Me.cmbDataBit.Name = "cmbDataBit"
        Me.cmbDataBit.Size = New System.Drawing.Size(60, 21)
        Me.cmbDataBit.TabIndex = 79
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(33, 151)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 87
        Me.Label30.Text = "Flow"
        Me.Label30.Visible = False
        '
        'cmbParity
        '
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbParity.FormattingEnabled = True
        Me.cmbParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cmbParity.Location = New System.Drawing.Point(127, 73)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(60, 21)
        Me.cmbParity.TabIndex = 80
        '
        'cmbFlow
        '
        Me.cmbFlow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFlow.FormattingEnabled = True
        Me.cmbFlow.Items.AddRange(New Object() {"None", "XOnXOff", "Hardware"})
        Me.cmbFlow.Location = New System.Drawing.Point(127, 148)
        Me.cmbFlow.Name = "cmbFlow"
        Me.cmbFlow.Size = New System.Drawing.Size(81, 21)
        Me.cmbFlow.TabIndex = 86
        Me.cmbFlow.Visible = False
        '
        'cmbStopBit
        '
        Me.cmbStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbStopBit.FormattingEnabled = True
        Me.cmbStopBit.Items.AddRange(New Object() {"1 Bit", "2 Bit"})
        Me.cmbStopBit.Location = New System.Drawing.Point(127, 98)
        Me.cmbStopBit.Name = "cmbStopBit"
        Me.cmbStopBit.Size = New System.Drawing.Size(60, 21)
        Me.cmbStopBit.TabIndex = 81
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(33, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 85
        Me.Label15.Text = "Stop Bit"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(33, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 13)
        Me.Label28.TabIndex = 83
        Me.Label28.Text = "Data Bits"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(33, 76)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 84
        Me.Label19.Text = "Parity"
        '
        'tbpMode
        '
        Me.tbpMode.Controls.Add(Me.cmbEnbNum)
        Me.tbpMode.Controls.Add(Me.Label2)
        Me.tbpMode.Controls.Add(Me.cmbOpmTyp)
        Me.tbpMode.Controls.Add(Me.cmbOpmPoc)
        Me.tbpMode.Controls.Add(Me.Label32)
        Me.tbpMode.Controls.Add(Me.tbcSet)
        Me.tbpMode.Location = New System.Drawing.Point(4, 22)
        Me.tbpMode.Name = "tbpMode"
        Me.tbpMode.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpMode.Size = New System.Drawing.Size(383, 297)
        Me.tbpMode.TabIndex = 0
        Me.tbpMode.Text = "Operation Mode"
        Me.tbpMode.UseVisualStyleBackColor = True
        '
        'cmbEnbNum
        '
        Me.cmbEnbNum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnbNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEnbNum.FormattingEnabled = True
        Me.cmbEnbNum.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbEnbNum.Location = New System.Drawing.Point(134, 42)
        Me.cmbEnbNum.Name = "cmbEnbNum"
        Me.cmbEnbNum.Size = New System.Drawing.Size(49, 21)
        Me.cmbEnbNum.TabIndex = 202
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(16, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 201
        Me.Label2.Text = "Number of connection"
        '
        'cmbOpmTyp
        '
        Me.cmbOpmTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpmTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOpmTyp.FormattingEnabled = True
        Me.cmbOpmTyp.Items.AddRange(New Object() {"Master", "Slave"})
        Me.cmbOpmTyp.Location = New System.Drawing.Point(134, 11)
        Me.cmbOpmTyp.Name = "cmbOpmTyp"
        Me.cmbOpmTyp.Size = New System.Drawing.Size(74, 21)
        Me.cmbOpmTyp.TabIndex = 200
        '
        'cmbOpmPoc
        '
        Me.cmbOpmPoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpmPoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOpmPoc.FormattingEnabled = True
        Me.cmbOpmPoc.Items.AddRange(New Object() {"RTU", "ASCII"})
        Me.cmbOpmPoc.Location = New System.Drawing.Point(222, 11)
        Me.cmbOpmPoc.Name = "cmbOpmPoc"
        Me.cmbOpmPoc.Size = New System.Drawing.Size(67, 21)
        Me.cmbOpmPoc.TabIndex = 199
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(16, 14)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 198
        Me.Label32.Text = "Operation Mode"
        '
        'tbcSet
        '
        Me.tbcSet.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tbcSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbcSet.Controls.Add(Me.tbpSlv)
        Me.tbcSet.Controls.Add(Me.tbpMst)
        Me.tbcSet.Location = New System.Drawing.Point(2, 69)
        Me.tbcSet.Multiline = True
        Me.tbcSet.Name = "tbcSet"
        Me.tbcSet.SelectedIndex = 0
        Me.tbcSet.Size = New System.Drawing.Size(381, 272)
        Me.tbcSet.TabIndex = 197
        '
        'tbpSlv
        '
        Me.tbpSlv.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbpSlv.Controls.Add(Me.Label24)
        Me.tbpSlv.Controls.Add(Me.nudATO8)
        Me.tbpSlv.Controls.Add(Me.cmbPio8)
        Me.tbpSlv.Controls.Add(Me.nudATO7)
        Me.tbpSlv.Controls.Add(Me.cmbPio7)
        Me.tbpSlv.Controls.Add(Me.nudATO6)
        Me.tbpSlv.Controls.Add(Me.cmbPio6)
        Me.tbpSlv.Controls.Add(Me.nudATO5)
        Me.tbpSlv.Controls.Add(Me.cmbPio5)
        Me.tbpSlv.Controls.Add(Me.nudATO4)
        Me.tbpSlv.Controls.Add(Me.cmbPio4)
        Me.tbpSlv.Controls.Add(Me.nudATO3)
        Me.tbpSlv.Controls.Add(Me.cmbPio3)
        Me.tbpSlv.Controls.Add(Me.nudATO2)
        Me.tbpSlv.Controls.Add(Me.cmbPio2)
        Me.tbpSlv.Controls.Add(Me.lblSlv8)
        Me.tbpSlv.Controls.Add(Me.lblSlv7)
        Me.tbpSlv.Controls.Add(Me.lblSlv6)
        Me.tbpSlv.Controls.Add(Me.lblSlv5)
        Me.tbpSlv.Controls.Add(Me.lblSlv4)
        Me.tbpSlv.Controls.Add(Me.lblSlv3)
        Me.tbpSlv.Controls.Add(Me.lblSlv2)
        Me.tbpSlv.Controls.Add(Me.lblSlv1)
        Me.tbpSlv.Controls.Add(Me.Label11)
        Me.tbpSlv.Controls.Add(Me.Label10)
        Me.tbpSlv.Controls.Add(Me.Label8)
        Me.tbpSlv.Controls.Add(Me.nudATO1)
        Me.tbpSlv.Controls.Add(Me.cmbPio1)
        Me.tbpSlv.Controls.Add(Me.nudLsp7)
        Me.tbpSlv.Controls.Add(Me.nudLsp1)
        Me.tbpSlv.Controls.Add(Me.nudLsp4)
        Me.tbpSlv.Controls.Add(Me.nudLsp6)
        Me.tbpSlv.Controls.Add(Me.nudLsp2)
        Me.tbpSlv.Controls.Add(Me.nudLsp8)
        Me.tbpSlv.Controls.Add(Me.nudLsp5)
        Me.tbpSlv.Controls.Add(Me.nudLsp3)
        Me.tbpSlv.Location = New System.Drawing.Point(4, 4)
        Me.tbpSlv.Name = "tbpSlv"
        Me.tbpSlv.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpSlv.Size = New System.Drawing.Size(373, 246)
        Me.tbpSlv.TabIndex = 0
        Me.tbpSlv.Text = "Slave"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.DarkRed
        Me.Label24.Location = New System.Drawing.Point(0, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 301
        Me.Label24.Text = "Connection"
        '
        'nudATO8
        '
        Me.nudATO8.Location = New System.Drawing.Point(278, 190)
        Me.nudATO8.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO8.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO8.Name = "nudATO8"
        Me.nudATO8.Size = New System.Drawing.Size(73, 20)
        Me.nudATO8.TabIndex = 300
        Me.nudATO8.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio8
        '
        Me.cmbPio8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio8.FormattingEnabled = True
        Me.cmbPio8.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio8.Location = New System.Drawing.Point(181, 189)
        Me.cmbPio8.Name = "cmbPio8"
        Me.cmbPio8.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio8.TabIndex = 299
        '
        'nudATO7
        '
        Me.nudATO7.Location = New System.Drawing.Point(278, 167)
        Me.nudATO7.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO7.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO7.Name = "nudATO7"
        Me.nudATO7.Size = New System.Drawing.Size(73, 20)
        Me.nudATO7.TabIndex = 298
        Me.nudATO7.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio7
        '
        Me.cmbPio7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio7.FormattingEnabled = True
        Me.cmbPio7.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio7.Location = New System.Drawing.Point(181, 166)
        Me.cmbPio7.Name = "cmbPio7"
        Me.cmbPio7.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio7.TabIndex = 297
        '
        'nudATO6
        '
        Me.nudATO6.Location = New System.Drawing.Point(278, 144)
        Me.nudATO6.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO6.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO6.Name = "nudATO6"
        Me.nudATO6.Size = New System.Drawing.Size(73, 20)
        Me.nudATO6.TabIndex = 296
        Me.nudATO6.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio6
        '
        Me.cmbPio6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio6.FormattingEnabled = True
        Me.cmbPio6.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio6.Location = New System.Drawing.Point(181, 143)
        Me.cmbPio6.Name = "cmbPio6"
        Me.cmbPio6.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio6.TabIndex = 295
        '
        'nudATO5
        '
        Me.nudATO5.Location = New System.Drawing.Point(278, 121)
        Me.nudATO5.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO5.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO5.Name = "nudATO5"
        Me.nudATO5.Size = New System.Drawing.Size(73, 20)
        Me.nudATO5.TabIndex = 294
        Me.nudATO5.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio5
        '
        Me.cmbPio5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio5.FormattingEnabled = True
        Me.cmbPio5.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio5.Location = New System.Drawing.Point(181, 120)
        Me.cmbPio5.Name = "cmbPio5"
        Me.cmbPio5.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio5.TabIndex = 293
        '
        'nudATO4
        '
        Me.nudATO4.Location = New System.Drawing.Point(278, 98)
        Me.nudATO4.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO4.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO4.Name = "nudATO4"
        Me.nudATO4.Size = New System.Drawing.Size(73, 20)
        Me.nudATO4.TabIndex = 292
        Me.nudATO4.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio4
        '
        Me.cmbPio4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio4.FormattingEnabled = True
        Me.cmbPio4.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio4.Location = New System.Drawing.Point(181, 97)
        Me.cmbPio4.Name = "cmbPio4"
        Me.cmbPio4.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio4.TabIndex = 291
        '
        'nudATO3
        '
        Me.nudATO3.Location = New System.Drawing.Point(278, 75)
        Me.nudATO3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO3.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO3.Name = "nudATO3"
        Me.nudATO3.Size = New System.Drawing.Size(73, 20)
        Me.nudATO3.TabIndex = 290
        Me.nudATO3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio3
        '
        Me.cmbPio3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio3.FormattingEnabled = True
        Me.cmbPio3.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio3.Location = New System.Drawing.Point(181, 74)
        Me.cmbPio3.Name = "cmbPio3"
        Me.cmbPio3.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio3.TabIndex = 289
        '
        'nudATO2
        '
        Me.nudATO2.Location = New System.Drawing.Point(278, 52)
        Me.nudATO2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO2.Name = "nudATO2"
        Me.nudATO2.Size = New System.Drawing.Size(73, 20)
        Me.nudATO2.TabIndex = 288
        Me.nudATO2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio2
        '
        Me.cmbPio2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio2.FormattingEnabled = True
        Me.cmbPio2.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio2.Location = New System.Drawing.Point(181, 51)
        Me.cmbPio2.Name = "cmbPio2"
        Me.cmbPio2.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio2.TabIndex = 287
        '
        'lblSlv8
        '
        Me.lblSlv8.AutoSize = True
        Me.lblSlv8.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv8.Location = New System.Drawing.Point(24, 192)
        Me.lblSlv8.Name = "lblSlv8"
        Me.lblSlv8.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv8.TabIndex = 286
        Me.lblSlv8.Text = "8"
        '
        'lblSlv7
        '
        Me.lblSlv7.AutoSize = True
        Me.lblSlv7.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv7.Location = New System.Drawing.Point(24, 169)
        Me.lblSlv7.Name = "lblSlv7"
        Me.lblSlv7.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv7.TabIndex = 285
        Me.lblSlv7.Text = "7"
        '
        'lblSlv6
        '
        Me.lblSlv6.AutoSize = True
        Me.lblSlv6.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv6.Location = New System.Drawing.Point(24, 146)
        Me.lblSlv6.Name = "lblSlv6"
        Me.lblSlv6.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv6.TabIndex = 284
        Me.lblSlv6.Text = "6"
        '
        'lblSlv5
        '
        Me.lblSlv5.AutoSize = True
        Me.lblSlv5.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv5.Location = New System.Drawing.Point(24, 123)
        Me.lblSlv5.Name = "lblSlv5"
        Me.lblSlv5.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv5.TabIndex = 283
        Me.lblSlv5.Text = "5"
        '
        'lblSlv4
        '
        Me.lblSlv4.AutoSize = True
        Me.lblSlv4.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv4.Location = New System.Drawing.Point(24, 100)
        Me.lblSlv4.Name = "lblSlv4"
        Me.lblSlv4.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv4.TabIndex = 282
        Me.lblSlv4.Text = "4"
        '
        'lblSlv3
        '
        Me.lblSlv3.AutoSize = True
        Me.lblSlv3.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv3.Location = New System.Drawing.Point(24, 77)
        Me.lblSlv3.Name = "lblSlv3"
        Me.lblSlv3.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv3.TabIndex = 281
        Me.lblSlv3.Text = "3"
        '
        'lblSlv2
        '
        Me.lblSlv2.AutoSize = True
        Me.lblSlv2.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv2.Location = New System.Drawing.Point(24, 54)
        Me.lblSlv2.Name = "lblSlv2"
        Me.lblSlv2.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv2.TabIndex = 280
        Me.lblSlv2.Text = "2"
        '
        'lblSlv1
        '
        Me.lblSlv1.AutoSize = True
        Me.lblSlv1.ForeColor = System.Drawing.Color.Blue
        Me.lblSlv1.Location = New System.Drawing.Point(24, 31)
        Me.lblSlv1.Name = "lblSlv1"
        Me.lblSlv1.Size = New System.Drawing.Size(13, 13)
        Me.lblSlv1.TabIndex = 279
        Me.lblSlv1.Text = "1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.DarkRed
        Me.Label11.Location = New System.Drawing.Point(274, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 278
        Me.Label11.Text = "Alive Time(Sec)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.DarkRed
        Me.Label10.Location = New System.Drawing.Point(198, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 277
        Me.Label10.Text = "Priority"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.DarkRed
        Me.Label8.Location = New System.Drawing.Point(100, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 276
        Me.Label8.Text = "Port"
        '
        'nudATO1
        '
        Me.nudATO1.Location = New System.Drawing.Point(278, 29)
        Me.nudATO1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudATO1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudATO1.Name = "nudATO1"
        Me.nudATO1.Size = New System.Drawing.Size(73, 20)
        Me.nudATO1.TabIndex = 275
        Me.nudATO1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmbPio1
        '
        Me.cmbPio1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPio1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPio1.FormattingEnabled = True
        Me.cmbPio1.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPio1.Location = New System.Drawing.Point(181, 28)
        Me.cmbPio1.Name = "cmbPio1"
        Me.cmbPio1.Size = New System.Drawing.Size(73, 21)
        Me.cmbPio1.TabIndex = 272
        '
        'nudLsp7
        '
        Me.nudLsp7.Location = New System.Drawing.Point(73, 168)
        Me.nudLsp7.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp7.Name = "nudLsp7"
        Me.nudLsp7.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp7.TabIndex = 216
        Me.nudLsp7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudLsp1
        '
        Me.nudLsp1.Location = New System.Drawing.Point(73, 29)
        Me.nudLsp1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp1.Name = "nudLsp1"
        Me.nudLsp1.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp1.TabIndex = 195
        Me.nudLsp1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudLsp4
        '
        Me.nudLsp4.Location = New System.Drawing.Point(73, 98)
        Me.nudLsp4.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp4.Name = "nudLsp4"
        Me.nudLsp4.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp4.TabIndex = 207
        Me.nudLsp4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudLsp6
        '
        Me.nudLsp6.Location = New System.Drawing.Point(73, 145)
        Me.nudLsp6.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp6.Name = "nudLsp6"
        Me.nudLsp6.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp6.TabIndex = 213
        Me.nudLsp6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudLsp2
        '
        Me.nudLsp2.Location = New System.Drawing.Point(73, 52)
        Me.nudLsp2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp2.Name = "nudLsp2"
        Me.nudLsp2.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp2.TabIndex = 201
        Me.nudLsp2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudLsp8
        '
        Me.nudLsp8.Location = New System.Drawing.Point(73, 191)
        Me.nudLsp8.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp8.Name = "nudLsp8"
        Me.nudLsp8.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp8.TabIndex = 219
        Me.nudLsp8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudLsp5
        '
        Me.nudLsp5.Location = New System.Drawing.Point(73, 122)
        Me.nudLsp5.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp5.Name = "nudLsp5"
        Me.nudLsp5.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp5.TabIndex = 210
        Me.nudLsp5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudLsp3
        '
        Me.nudLsp3.Location = New System.Drawing.Point(73, 75)
        Me.nudLsp3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLsp3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLsp3.Name = "nudLsp3"
        Me.nudLsp3.Size = New System.Drawing.Size(80, 20)
        Me.nudLsp3.TabIndex = 204
        Me.nudLsp3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbpMst
        '
        Me.tbpMst.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbpMst.Controls.Add(Me.lblTo8)
        Me.tbpMst.Controls.Add(Me.lblTo7)
        Me.tbpMst.Controls.Add(Me.lblTo6)
        Me.tbpMst.Controls.Add(Me.lblTo5)
        Me.tbpMst.Controls.Add(Me.lblTo4)
        Me.tbpMst.Controls.Add(Me.lblTo3)
        Me.tbpMst.Controls.Add(Me.lblTo2)
        Me.tbpMst.Controls.Add(Me.lblTo1)
        Me.tbpMst.Controls.Add(Me.Label25)
        Me.tbpMst.Controls.Add(Me.nudSpSlv8)
        Me.tbpMst.Controls.Add(Me.nudSpSlv7)
        Me.tbpMst.Controls.Add(Me.nudSpSlv6)
        Me.tbpMst.Controls.Add(Me.nudSpSlv5)
        Me.tbpMst.Controls.Add(Me.nudSpSlv4)
        Me.tbpMst.Controls.Add(Me.nudSpSlv3)
        Me.tbpMst.Controls.Add(Me.nudSpSlv2)
        Me.tbpMst.Controls.Add(Me.nudSpSlv1)
        Me.tbpMst.Controls.Add(Me.Label12)
        Me.tbpMst.Controls.Add(Me.nudStSlv8)
        Me.tbpMst.Controls.Add(Me.nudStSlv7)
        Me.tbpMst.Controls.Add(Me.nudStSlv6)
        Me.tbpMst.Controls.Add(Me.nudStSlv5)
        Me.tbpMst.Controls.Add(Me.nudStSlv4)
        Me.tbpMst.Controls.Add(Me.nudStSlv3)
        Me.tbpMst.Controls.Add(Me.nudStSlv2)
        Me.tbpMst.Controls.Add(Me.nudStSlv1)
        Me.tbpMst.Controls.Add(Me.ipdRIP8)
        Me.tbpMst.Controls.Add(Me.ipdRIP7)
        Me.tbpMst.Controls.Add(Me.ipdRIP6)
        Me.tbpMst.Controls.Add(Me.ipdRIP5)
        Me.tbpMst.Controls.Add(Me.ipdRIP4)
        Me.tbpMst.Controls.Add(Me.ipdRIP3)
        Me.tbpMst.Controls.Add(Me.ipdRIP2)
        Me.tbpMst.Controls.Add(Me.ipdRIP1)
        Me.tbpMst.Controls.Add(Me.lblMst8)
        Me.tbpMst.Controls.Add(Me.nudRPort8)
        Me.tbpMst.Controls.Add(Me.lblMst7)
        Me.tbpMst.Controls.Add(Me.nudRPort7)
        Me.tbpMst.Controls.Add(Me.lblMst6)
        Me.tbpMst.Controls.Add(Me.nudRPort6)
        Me.tbpMst.Controls.Add(Me.lblMst5)
        Me.tbpMst.Controls.Add(Me.nudRPort5)
        Me.tbpMst.Controls.Add(Me.lblMst4)
        Me.tbpMst.Controls.Add(Me.nudRPort4)
        Me.tbpMst.Controls.Add(Me.lblMst3)
        Me.tbpMst.Controls.Add(Me.nudRPort3)
        Me.tbpMst.Controls.Add(Me.lblMst2)
        Me.tbpMst.Controls.Add(Me.nudRPort2)
        Me.tbpMst.Controls.Add(Me.Label53)
        Me.tbpMst.Controls.Add(Me.Label54)
        Me.tbpMst.Controls.Add(Me.lblMst1)
        Me.tbpMst.Controls.Add(Me.nudRPort1)
        Me.tbpMst.Location = New System.Drawing.Point(4, 4)
        Me.tbpMst.Name = "tbpMst"
        Me.tbpMst.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpMst.Size = New System.Drawing.Size(373, 246)
        Me.tbpMst.TabIndex = 1
        Me.tbpMst.Text = "Master"
        '
        'lblTo8
        '
        Me.lblTo8.AutoSize = True
        Me.lblTo8.Location = New System.Drawing.Point(297, 192)
        Me.lblTo8.Name = "lblTo8"
        Me.lblTo8.Size = New System.Drawing.Size(16, 13)
        Me.lblTo8.TabIndex = 282
        Me.lblTo8.Text = "to"
        Me.lblTo8.Visible = False
        '
        'lblTo7
        '
        Me.lblTo7.AutoSize = True
        Me.lblTo7.Location = New System.Drawing.Point(297, 169)
        Me.lblTo7.Name = "lblTo7"
        Me.lblTo7.Size = New System.Drawing.Size(16, 13)
        Me.lblTo7.TabIndex = 281
        Me.lblTo7.Text = "to"
        Me.lblTo7.Visible = False
        '
        'lblTo6
        '
        Me.lblTo6.AutoSize = True
        Me.lblTo6.Location = New System.Drawing.Point(297, 146)
        Me.lblTo6.Name = "lblTo6"
        Me.lblTo6.Size = New System.Drawing.Size(16, 13)
        Me.lblTo6.TabIndex = 280
        Me.lblTo6.Text = "to"
        Me.lblTo6.Visible = False
        '
        'lblTo5
        '
        Me.lblTo5.AutoSize = True
        Me.lblTo5.Location = New System.Drawing.Point(297, 123)
        Me.lblTo5.Name = "lblTo5"
        Me.lblTo5.Size = New System.Drawing.Size(16, 13)
        Me.lblTo5.TabIndex = 279
        Me.lblTo5.Text = "to"
        Me.lblTo5.Visible = False
        '
        'lblTo4
        '
        Me.lblTo4.AutoSize = True
        Me.lblTo4.Location = New System.Drawing.Point(297, 100)
        Me.lblTo4.Name = "lblTo4"
        Me.lblTo4.Size = New System.Drawing.Size(16, 13)
        Me.lblTo4.TabIndex = 278
        Me.lblTo4.Text = "to"
        Me.lblTo4.Visible = False
        '
        'lblTo3
        '
        Me.lblTo3.AutoSize = True
        Me.lblTo3.Location = New System.Drawing.Point(297, 77)
        Me.lblTo3.Name = "lblTo3"
        Me.lblTo3.Size = New System.Drawing.Size(16, 13)
        Me.lblTo3.TabIndex = 277
        Me.lblTo3.Text = "to"
        Me.lblTo3.Visible = False
        '
        'lblTo2
        '
        Me.lblTo2.AutoSize = True
        Me.lblTo2.Location = New System.Drawing.Point(297, 54)
        Me.lblTo2.Name = "lblTo2"
        Me.lblTo2.Size = New System.Drawing.Size(16, 13)
        Me.lblTo2.TabIndex = 276
        Me.lblTo2.Text = "to"
        Me.lblTo2.Visible = False
        '
        'lblTo1
        '
        Me.lblTo1.AutoSize = True
        Me.lblTo1.Location = New System.Drawing.Point(297, 31)
        Me.lblTo1.Name = "lblTo1"
        Me.lblTo1.Size = New System.Drawing.Size(16, 13)
        Me.lblTo1.TabIndex = 275
        Me.lblTo1.Text = "to"
        Me.lblTo1.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.DarkRed
        Me.Label25.Location = New System.Drawing.Point(245, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 13)
        Me.Label25.TabIndex = 274
        Me.Label25.Text = "|-- Slave ID No. range --|"
        '
        'nudSpSlv8
        '
        Me.nudSpSlv8.Location = New System.Drawing.Point(317, 190)
        Me.nudSpSlv8.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv8.Name = "nudSpSlv8"
        Me.nudSpSlv8.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv8.TabIndex = 273
        Me.nudSpSlv8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpSlv7
        '
        Me.nudSpSlv7.Location = New System.Drawing.Point(317, 167)
        Me.nudSpSlv7.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv7.Name = "nudSpSlv7"
        Me.nudSpSlv7.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv7.TabIndex = 272
        Me.nudSpSlv7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpSlv6
        '
        Me.nudSpSlv6.Location = New System.Drawing.Point(317, 144)
        Me.nudSpSlv6.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv6.Name = "nudSpSlv6"
        Me.nudSpSlv6.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv6.TabIndex = 271
        Me.nudSpSlv6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpSlv5
        '
        Me.nudSpSlv5.Location = New System.Drawing.Point(317, 121)
        Me.nudSpSlv5.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv5.Name = "nudSpSlv5"
        Me.nudSpSlv5.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv5.TabIndex = 270
        Me.nudSpSlv5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpSlv4
        '
        Me.nudSpSlv4.Location = New System.Drawing.Point(317, 98)
        Me.nudSpSlv4.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv4.Name = "nudSpSlv4"
        Me.nudSpSlv4.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv4.TabIndex = 269
        Me.nudSpSlv4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpSlv3
        '
        Me.nudSpSlv3.Location = New System.Drawing.Point(317, 75)
        Me.nudSpSlv3.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv3.Name = "nudSpSlv3"
        Me.nudSpSlv3.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv3.TabIndex = 268
        Me.nudSpSlv3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpSlv2
        '
        Me.nudSpSlv2.Location = New System.Drawing.Point(317, 52)
        Me.nudSpSlv2.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv2.Name = "nudSpSlv2"
        Me.nudSpSlv2.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv2.TabIndex = 267
        Me.nudSpSlv2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpSlv1
        '
        Me.nudSpSlv1.Location = New System.Drawing.Point(317, 29)
        Me.nudSpSlv1.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudSpSlv1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpSlv1.Name = "nudSpSlv1"
        Me.nudSpSlv1.Size = New System.Drawing.Size(45, 20)
        Me.nudSpSlv1.TabIndex = 266
        Me.nudSpSlv1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.DarkRed
        Me.Label12.Location = New System.Drawing.Point(0, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 264
        Me.Label12.Text = "Connection"
        '
        'nudStSlv8
        '
        Me.nudStSlv8.Location = New System.Drawing.Point(248, 190)
        Me.nudStSlv8.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv8.Name = "nudStSlv8"
        Me.nudStSlv8.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv8.TabIndex = 263
        Me.nudStSlv8.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'nudStSlv7
        '
        Me.nudStSlv7.Location = New System.Drawing.Point(248, 167)
        Me.nudStSlv7.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv7.Name = "nudStSlv7"
        Me.nudStSlv7.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv7.TabIndex = 262
        Me.nudStSlv7.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'nudStSlv6
        '
        Me.nudStSlv6.Location = New System.Drawing.Point(248, 144)
        Me.nudStSlv6.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv6.Name = "nudStSlv6"
        Me.nudStSlv6.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv6.TabIndex = 261
        Me.nudStSlv6.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'nudStSlv5
        '
        Me.nudStSlv5.Location = New System.Drawing.Point(248, 121)
        Me.nudStSlv5.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv5.Name = "nudStSlv5"
        Me.nudStSlv5.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv5.TabIndex = 260
        Me.nudStSlv5.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'nudStSlv4
        '
        Me.nudStSlv4.Location = New System.Drawing.Point(248, 98)
        Me.nudStSlv4.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv4.Name = "nudStSlv4"
        Me.nudStSlv4.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv4.TabIndex = 259
        Me.nudStSlv4.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'nudStSlv3
        '
        Me.nudStSlv3.Location = New System.Drawing.Point(248, 75)
        Me.nudStSlv3.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv3.Name = "nudStSlv3"
        Me.nudStSlv3.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv3.TabIndex = 258
        Me.nudStSlv3.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'nudStSlv2
        '
        Me.nudStSlv2.Location = New System.Drawing.Point(248, 52)
        Me.nudStSlv2.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv2.Name = "nudStSlv2"
        Me.nudStSlv2.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv2.TabIndex = 257
        Me.nudStSlv2.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'nudStSlv1
        '
        Me.nudStSlv1.Location = New System.Drawing.Point(248, 29)
        Me.nudStSlv1.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudStSlv1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStSlv1.Name = "nudStSlv1"
        Me.nudStSlv1.Size = New System.Drawing.Size(45, 20)
        Me.nudStSlv1.TabIndex = 256
        Me.nudStSlv1.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'ipdRIP8
        '
        Me.ipdRIP8.IsReadOnly = False
        Me.ipdRIP8.Location = New System.Drawing.Point(60, 190)
        Me.ipdRIP8.Name = "ipdRIP8"
        Me.ipdRIP8.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP8.TabIndex = 254
        '
        'ipdRIP7
        '
        Me.ipdRIP7.IsReadOnly = False
        Me.ipdRIP7.Location = New System.Drawing.Point(60, 166)
        Me.ipdRIP7.Name = "ipdRIP7"
        Me.ipdRIP7.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP7.TabIndex = 253
        '
        'ipdRIP6
        '
        Me.ipdRIP6.IsReadOnly = False
        Me.ipdRIP6.Location = New System.Drawing.Point(60, 143)
        Me.ipdRIP6.Name = "ipdRIP6"
        Me.ipdRIP6.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP6.TabIndex = 252
        '
        'ipdRIP5
        '
        Me.ipdRIP5.IsReadOnly = False
        Me.ipdRIP5.Location = New System.Drawing.Point(60, 120)
        Me.ipdRIP5.Name = "ipdRIP5"
        Me.ipdRIP5.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP5.TabIndex = 251
        '
        'ipdRIP4
        '
        Me.ipdRIP4.IsReadOnly = False
        Me.ipdRIP4.Location = New System.Drawing.Point(60, 97)
        Me.ipdRIP4.Name = "ipdRIP4"
        Me.ipdRIP4.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP4.TabIndex = 250
        '
        'ipdRIP3
        '
        Me.ipdRIP3.IsReadOnly = False
        Me.ipdRIP3.Location = New System.Drawing.Point(60, 74)
        Me.ipdRIP3.Name = "ipdRIP3"
        Me.ipdRIP3.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP3.TabIndex = 249
        '
        'ipdRIP2
        '
        Me.ipdRIP2.IsReadOnly = False
        Me.ipdRIP2.Location = New System.Drawing.Point(60, 51)
        Me.ipdRIP2.Name = "ipdRIP2"
        Me.ipdRIP2.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP2.TabIndex = 248
        '
        'ipdRIP1
        '
        Me.ipdRIP1.IsReadOnly = False
        Me.ipdRIP1.Location = New System.Drawing.Point(60, 28)
        Me.ipdRIP1.Name = "ipdRIP1"
        Me.ipdRIP1.Size = New System.Drawing.Size(111, 21)
        Me.ipdRIP1.TabIndex = 247
        '
        'lblMst8
        '
        Me.lblMst8.AutoSize = True
        Me.lblMst8.ForeColor = System.Drawing.Color.Blue
        Me.lblMst8.Location = New System.Drawing.Point(24, 192)
        Me.lblMst8.Name = "lblMst8"
        Me.lblMst8.Size = New System.Drawing.Size(13, 13)
        Me.lblMst8.TabIndex = 246
        Me.lblMst8.Text = "8"
        '
        'nudRPort8
        '
        Me.nudRPort8.Location = New System.Drawing.Point(180, 190)
        Me.nudRPort8.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort8.Name = "nudRPort8"
        Me.nudRPort8.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort8.TabIndex = 245
        Me.nudRPort8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMst7
        '
        Me.lblMst7.AutoSize = True
        Me.lblMst7.ForeColor = System.Drawing.Color.Blue
        Me.lblMst7.Location = New System.Drawing.Point(24, 169)
        Me.lblMst7.Name = "lblMst7"
        Me.lblMst7.Size = New System.Drawing.Size(13, 13)
        Me.lblMst7.TabIndex = 243
        Me.lblMst7.Text = "7"
        '
        'nudRPort7
        '
        Me.nudRPort7.Location = New System.Drawing.Point(180, 167)
        Me.nudRPort7.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort7.Name = "nudRPort7"
        Me.nudRPort7.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort7.TabIndex = 242
        Me.nudRPort7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMst6
        '
        Me.lblMst6.AutoSize = True
        Me.lblMst6.ForeColor = System.Drawing.Color.Blue
        Me.lblMst6.Location = New System.Drawing.Point(24, 146)
        Me.lblMst6.Name = "lblMst6"
        Me.lblMst6.Size = New System.Drawing.Size(13, 13)
        Me.lblMst6.TabIndex = 240
        Me.lblMst6.Text = "6"
        '
        'nudRPort6
        '
        Me.nudRPort6.Location = New System.Drawing.Point(180, 144)
        Me.nudRPort6.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort6.Name = "nudRPort6"
        Me.nudRPort6.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort6.TabIndex = 239
        Me.nudRPort6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMst5
        '
        Me.lblMst5.AutoSize = True
        Me.lblMst5.ForeColor = System.Drawing.Color.Blue
        Me.lblMst5.Location = New System.Drawing.Point(24, 123)
        Me.lblMst5.Name = "lblMst5"
        Me.lblMst5.Size = New System.Drawing.Size(13, 13)
        Me.lblMst5.TabIndex = 237
        Me.lblMst5.Text = "5"
        '
        'nudRPort5
        '
        Me.nudRPort5.Location = New System.Drawing.Point(180, 121)
        Me.nudRPort5.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort5.Name = "nudRPort5"
        Me.nudRPort5.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort5.TabIndex = 236
        Me.nudRPort5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMst4
        '
        Me.lblMst4.AutoSize = True
        Me.lblMst4.ForeColor = System.Drawing.Color.Blue
        Me.lblMst4.Location = New System.Drawing.Point(24, 100)
        Me.lblMst4.Name = "lblMst4"
        Me.lblMst4.Size = New System.Drawing.Size(13, 13)
        Me.lblMst4.TabIndex = 234
        Me.lblMst4.Text = "4"
        '
        'nudRPort4
        '
        Me.nudRPort4.Location = New System.Drawing.Point(180, 98)
        Me.nudRPort4.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort4.Name = "nudRPort4"
        Me.nudRPort4.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort4.TabIndex = 233
        Me.nudRPort4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMst3
        '
        Me.lblMst3.AutoSize = True
        Me.lblMst3.ForeColor = System.Drawing.Color.Blue
        Me.lblMst3.Location = New System.Drawing.Point(24, 77)
        Me.lblMst3.Name = "lblMst3"
        Me.lblMst3.Size = New System.Drawing.Size(13, 13)
        Me.lblMst3.TabIndex = 231
        Me.lblMst3.Text = "3"
        '
        'nudRPort3
        '
        Me.nudRPort3.Location = New System.Drawing.Point(180, 75)
        Me.nudRPort3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort3.Name = "nudRPort3"
        Me.nudRPort3.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort3.TabIndex = 230
        Me.nudRPort3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMst2
        '
        Me.lblMst2.AutoSize = True
        Me.lblMst2.ForeColor = System.Drawing.Color.Blue
        Me.lblMst2.Location = New System.Drawing.Point(24, 54)
        Me.lblMst2.Name = "lblMst2"
        Me.lblMst2.Size = New System.Drawing.Size(13, 13)
        Me.lblMst2.TabIndex = 228
        Me.lblMst2.Text = "2"
        '
        'nudRPort2
        '
        Me.nudRPort2.Location = New System.Drawing.Point(180, 52)
        Me.nudRPort2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort2.Name = "nudRPort2"
        Me.nudRPort2.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort2.TabIndex = 227
        Me.nudRPort2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.ForeColor = System.Drawing.Color.DarkRed
        Me.Label53.Location = New System.Drawing.Point(177, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(66, 13)
        Me.Label53.TabIndex = 226
        Me.Label53.Text = "Remote Port"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.ForeColor = System.Drawing.Color.DarkRed
        Me.Label54.Location = New System.Drawing.Point(87, 7)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(57, 13)
        Me.Label54.TabIndex = 225
        Me.Label54.Text = "Remote IP"
        '
        'lblMst1
        '
        Me.lblMst1.AutoSize = True
        Me.lblMst1.ForeColor = System.Drawing.Color.Blue
        Me.lblMst1.Location = New System.Drawing.Point(24, 31)
        Me.lblMst1.Name = "lblMst1"
        Me.lblMst1.Size = New System.Drawing.Size(13, 13)
        Me.lblMst1.TabIndex = 223
        Me.lblMst1.Text = "1"
        '
        'nudRPort1
        '
        Me.nudRPort1.Location = New System.Drawing.Point(180, 29)
        Me.nudRPort1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRPort1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPort1.Name = "nudRPort1"
        Me.nudRPort1.Size = New System.Drawing.Size(60, 20)
        Me.nudRPort1.TabIndex = 222
        Me.nudRPort1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbpModbus
        '
        Me.tbpModbus.BackColor = System.Drawing.Color.LightGray
        Me.tbpModbus.Controls.Add(Me.Panel1)
        Me.tbpModbus.Location = New System.Drawing.Point(4, 22)
        Me.tbpModbus.Name = "tbpModbus"
        Me.tbpModbus.Size = New System.Drawing.Size(383, 297)
        Me.tbpModbus.TabIndex = 4
        Me.tbpModbus.Text = "Modbus"
        Me.tbpModbus.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.nudRTO)
        Me.Panel1.Location = New System.Drawing.Point(64, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(254, 100)
        Me.Panel1.TabIndex = 271
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(210, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 271
        Me.Label1.Text = "ms"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(24, 42)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(98, 13)
        Me.Label31.TabIndex = 270
        Me.Label31.Text = "Response TimeOut"
        '
        'nudRTO
        '
        Me.nudRTO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudRTO.Location = New System.Drawing.Point(139, 40)
        Me.nudRTO.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.nudRTO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRTO.Name = "nudRTO"
        Me.nudRTO.Size = New System.Drawing.Size(60, 20)
        Me.nudRTO.TabIndex = 269
        Me.nudRTO.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'tbpAbout
        '
        Me.tbpAbout.Controls.Add(Me.btnWrMac)
        Me.tbpAbout.Controls.Add(Me.Panel4)
        Me.tbpAbout.Location = New System.Drawing.Point(4, 22)
        Me.tbpAbout.Name = "tbpAbout"
        Me.tbpAbout.Size = New System.Drawing.Size(383, 297)
        Me.tbpAbout.TabIndex = 5
        Me.tbpAbout.Text = "About"
        Me.tbpAbout.UseVisualStyleBackColor = True
        '
        'btnWrMac
        '
        Me.btnWrMac.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWrMac.Location = New System.Drawing.Point(140, 221)
        Me.btnWrMac.Name = "btnWrMac"
        Me.btnWrMac.Size = New System.Drawing.Size(103, 23)
        Me.btnWrMac.TabIndex = 273
        Me.btnWrMac.Text = "Write MacAddress"
        Me.btnWrMac.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.lblMduName)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.lblMduVer)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Location = New System.Drawing.Point(49, 59)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(284, 138)
        Me.Panel4.TabIndex = 272
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(24, 98)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 280
        Me.Label23.Text = "MacAddress"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtMac1)
        Me.Panel5.Controls.Add(Me.txtMac6)
        Me.Panel5.Controls.Add(Me.txtMac2)
        Me.Panel5.Controls.Add(Me.txtMac5)
        Me.Panel5.Controls.Add(Me.txtMac3)
        Me.Panel5.Controls.Add(Me.txtMac4)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Location = New System.Drawing.Point(124, 95)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(137, 19)
        Me.Panel5.TabIndex = 279
        '
        'txtMac1
        '
        Me.txtMac1.BackColor = System.Drawing.Color.Silver
        Me.txtMac1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMac1.Location = New System.Drawing.Point(1, 2)
        Me.txtMac1.MaxLength = 2
        Me.txtMac1.Name = "txtMac1"
        Me.txtMac1.ReadOnly = True
        Me.txtMac1.Size = New System.Drawing.Size(20, 13)
        Me.txtMac1.TabIndex = 273
        Me.txtMac1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMac6
        '
        Me.txtMac6.BackColor = System.Drawing.Color.Silver
        Me.txtMac6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMac6.Location = New System.Drawing.Point(116, 2)
        Me.txtMac6.MaxLength = 2
        Me.txtMac6.Name = "txtMac6"
        Me.txtMac6.ReadOnly = True
        Me.txtMac6.Size = New System.Drawing.Size(20, 13)
        Me.txtMac6.TabIndex = 278
        Me.txtMac6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMac2
        '
        Me.txtMac2.BackColor = System.Drawing.Color.Silver
        Me.txtMac2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMac2.Location = New System.Drawing.Point(24, 2)
        Me.txtMac2.MaxLength = 2
        Me.txtMac2.Name = "txtMac2"
        Me.txtMac2.ReadOnly = True
        Me.txtMac2.Size = New System.Drawing.Size(20, 13)
        Me.txtMac2.TabIndex = 274
        Me.txtMac2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMac5
        '
        Me.txtMac5.BackColor = System.Drawing.Color.Silver
        Me.txtMac5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMac5.Location = New System.Drawing.Point(93, 2)
        Me.txtMac5.MaxLength = 2
        Me.txtMac5.Name = "txtMac5"
        Me.txtMac5.ReadOnly = True
        Me.txtMac5.Size = New System.Drawing.Size(20, 13)
        Me.txtMac5.TabIndex = 277
        Me.txtMac5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMac3
        '
        Me.txtMac3.BackColor = System.Drawing.Color.Silver
        Me.txtMac3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMac3.Location = New System.Drawing.Point(47, 2)
        Me.txtMac3.MaxLength = 2
        Me.txtMac3.Name = "txtMac3"
        Me.txtMac3.ReadOnly = True
        Me.txtMac3.Size = New System.Drawing.Size(20, 13)
        Me.txtMac3.TabIndex = 275
        Me.txtMac3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMac4
        '
        Me.txtMac4.BackColor = System.Drawing.Color.Silver
        Me.txtMac4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMac4.Location = New System.Drawing.Point(70, 2)
        Me.txtMac4.MaxLength = 2
        Me.txtMac4.Name = "txtMac4"
        Me.txtMac4.ReadOnly = True
        Me.txtMac4.Size = New System.Drawing.Size(20, 13)
        Me.txtMac4.TabIndex = 276
        Me.txtMac4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(110, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(10, 13)
        Me.Label22.TabIndex = 283
        Me.Label22.Text = ":"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(87, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 13)
        Me.Label21.TabIndex = 282
        Me.Label21.Text = ":"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(64, 1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(10, 13)
        Me.Label20.TabIndex = 281
        Me.Label20.Text = ":"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(41, 1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(10, 13)
        Me.Label18.TabIndex = 280
        Me.Label18.Text = ":"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(18, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 13)
        Me.Label17.TabIndex = 279
        Me.Label17.Text = ":"
        '
        'lblMduName
        '
        Me.lblMduName.AutoSize = True
        Me.lblMduName.ForeColor = System.Drawing.Color.Black
        Me.lblMduName.Location = New System.Drawing.Point(126, 30)
        Me.lblMduName.Name = "lblMduName"
        Me.lblMduName.Size = New System.Drawing.Size(34, 13)
        Me.lblMduName.TabIndex = 273
        Me.lblMduName.Text = "RC32"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(24, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 13)
        Me.Label16.TabIndex = 272
        Me.Label16.Text = "Module Name"
        '
        'lblMduVer
        '
        Me.lblMduVer.AutoSize = True
        Me.lblMduVer.ForeColor = System.Drawing.Color.Black
        Me.lblMduVer.Location = New System.Drawing.Point(126, 64)
        Me.lblMduVer.Name = "lblMduVer"
        Me.lblMduVer.Size = New System.Drawing.Size(38, 13)
        Me.lblMduVer.TabIndex = 271
        Me.lblMduVer.Text = "V1.0.0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(24, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 13)
        Me.Label13.TabIndex = 270
        Me.Label13.Text = "Hardware Version"
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Location = New System.Drawing.Point(167, 340)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(63, 23)
        Me.btnRead.TabIndex = 2
        Me.btnRead.Text = "Read"
        '
        'btnWrite
        '
        Me.btnWrite.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWrite.Location = New System.Drawing.Point(90, 340)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(63, 23)
        Me.btnWrite.TabIndex = 0
        Me.btnWrite.Text = "Write"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(244, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Close"
        '
        'frmConfig
        '
        Me.AcceptButton = Me.btnWrite
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 370)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnWrite)
        Me.Controls.Add(Me.tbcCfg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmConfig"
        Me.tbcCfg.ResumeLayout(False)
        Me.tbpNetwork.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlOnDHCP.ResumeLayout(False)
        Me.pnlOnDHCP.PerformLayout()
        Me.tbpSerial.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tbpMode.ResumeLayout(False)
        Me.tbpMode.PerformLayout()
        Me.tbcSet.ResumeLayout(False)
        Me.tbpSlv.ResumeLayout(False)
        Me.tbpSlv.PerformLayout()
        CType(Me.nudATO8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATO7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATO6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATO5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATO4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATO3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATO1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLsp3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpMst.ResumeLayout(False)
        Me.tbpMst.PerformLayout()
        CType(Me.nudSpSlv8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpSlv7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpSlv6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpSlv5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpSlv4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpSlv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpSlv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpSlv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStSlv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRPort1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpModbus.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudRTO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAbout.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
