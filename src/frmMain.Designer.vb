<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tmrDelayConnect = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDispDelay = New System.Windows.Forms.Timer(Me.components)
        Me.spcIOConf = New System.Windows.Forms.SplitContainer()
        Me.chkVsbDetail = New System.Windows.Forms.CheckBox()
        Me.trvIO = New System.Windows.Forms.TreeView()
        Me.tabIOType = New System.Windows.Forms.TabControl()
        Me.tpgAi = New System.Windows.Forms.TabPage()
        Me.lblBias = New System.Windows.Forms.Label()
        Me.lblZero = New System.Windows.Forms.Label()
        Me.chkAiEnb = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblSpan = New System.Windows.Forms.Label()
        Me.lblAi = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtAiRter = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtAiMinScal = New System.Windows.Forms.TextBox()
        Me.txtAiMaxScal = New System.Windows.Forms.TextBox()
        Me.txtAiMinIn = New System.Windows.Forms.TextBox()
        Me.txtAiMaxIn = New System.Windows.Forms.TextBox()
        Me.lblRter = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbAiType = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.nudAiPoint = New System.Windows.Forms.NumericUpDown()
        Me.txtAiUnit = New System.Windows.Forms.TextBox()
        Me.txtAiName = New System.Windows.Forms.TextBox()
        Me.tpgDi = New System.Windows.Forms.TabPage()
        Me.chkDiEnb = New System.Windows.Forms.CheckBox()
        Me.txtDiOfflbl = New System.Windows.Forms.TextBox()
        Me.txtDiOnlbl = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDiName = New System.Windows.Forms.TextBox()
        Me.lblDi = New System.Windows.Forms.Label()
        Me.tpgDo = New System.Windows.Forms.TabPage()
        Me.chkDoEnb = New System.Windows.Forms.CheckBox()
        Me.txtDoOfflbl = New System.Windows.Forms.TextBox()
        Me.txtDoOnlbl = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDoName = New System.Windows.Forms.TextBox()
        Me.lblDo = New System.Windows.Forms.Label()
        Me.tpgCt = New System.Windows.Forms.TabPage()
        Me.txtCtOffset = New System.Windows.Forms.TextBox()
        Me.txtCtMulti = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.nudCtPoint = New System.Windows.Forms.NumericUpDown()
        Me.txtCtUnit = New System.Windows.Forms.TextBox()
        Me.txtCtName = New System.Windows.Forms.TextBox()
        Me.chkCtEnb = New System.Windows.Forms.CheckBox()
        Me.lblCt = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspb1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.msp1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiModule = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearchMdu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddMdu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiViewHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.spc1 = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblOpM = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblRTO = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblPtcVer = New System.Windows.Forms.Label()
        Me.lblDhcp = New System.Windows.Forms.Label()
        Me.lblMac = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblDefg = New System.Windows.Forms.Label()
        Me.lblNet = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.lblDataBit = New System.Windows.Forms.Label()
        Me.lblSIf = New System.Windows.Forms.Label()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.lblFlow = New System.Windows.Forms.Label()
        Me.lblStopBit = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dgvMdu = New System.Windows.Forms.DataGridView()
        Me.cModuleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMacAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIPAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.tspTool = New System.Windows.Forms.ToolStrip()
        Me.tsbSearch = New System.Windows.Forms.ToolStripButton()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.ctmsMdu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCfg = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrClr = New System.Windows.Forms.Timer(Me.components)
        Me.spcIOConf.Panel1.SuspendLayout()
        Me.spcIOConf.Panel2.SuspendLayout()
        Me.spcIOConf.SuspendLayout()
        Me.tabIOType.SuspendLayout()
        Me.tpgAi.SuspendLayout()
        CType(Me.nudAiPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgDi.SuspendLayout()
        Me.tpgDo.SuspendLayout()
        Me.tpgCt.SuspendLayout()
        CType(Me.nudCtPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripStatusLabel2.SuspendLayout()
        Me.msp1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.spc1.Panel1.SuspendLayout()
        Me.spc1.Panel2.SuspendLayout()
        Me.spc1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvMdu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl1.SuspendLayout()
        Me.tspTool.SuspendLayout()
        Me.ctmsMdu.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrDelayConnect
        '
        Me.tmrDelayConnect.Interval = 5000
        '
        'tmrDispDelay
        '
        Me.tmrDispDelay.Interval = 1000
        '
        'spcIOConf
        '
        Me.spcIOConf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcIOConf.Location = New System.Drawing.Point(3, 3)
        Me.spcIOConf.Name = "spcIOConf"
        '
        'spcIOConf.Panel1
        '
        Me.spcIOConf.Panel1.Controls.Add(Me.chkVsbDetail)
        Me.spcIOConf.Panel1.Controls.Add(Me.trvIO)
        '
        'spcIOConf.Panel2
        '
        Me.spcIOConf.Panel2.Controls.Add(Me.tabIOType)
        Me.spcIOConf.Size = New System.Drawing.Size(580, 370)
        Me.spcIOConf.SplitterDistance = 174
        Me.spcIOConf.TabIndex = 0
        '
        'chkVsbDetail
        '
        Me.chkVsbDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkVsbDetail.AutoSize = True
        Me.chkVsbDetail.Location = New System.Drawing.Point(3, 348)
        Me.chkVsbDetail.Name = "chkVsbDetail"
        Me.chkVsbDetail.Size = New System.Drawing.Size(100, 17)
        Me.chkVsbDetail.TabIndex = 6
        Me.chkVsbDetail.Text = "All Detail Visible"
        Me.chkVsbDetail.UseVisualStyleBackColor = True
        '
        'trvIO
        '
        Me.trvIO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvIO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.trvIO.Location = New System.Drawing.Point(-2, 0)
        Me.trvIO.Name = "trvIO"
        Me.trvIO.Size = New System.Drawing.Size(177, 344)
        Me.trvIO.TabIndex = 5
        '
        'tabIOType
        '
        Me.tabIOType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabIOType.Controls.Add(Me.tpgAi)
        Me.tabIOType.Controls.Add(Me.tpgDi)
        Me.tabIOType.Controls.Add(Me.tpgDo)
        Me.tabIOType.Controls.Add(Me.tpgCt)
        Me.tabIOType.Location = New System.Drawing.Point(0, -21)
        Me.tabIOType.Name = "tabIOType"
        Me.tabIOType.SelectedIndex = 0
        Me.tabIOType.Size = New System.Drawing.Size(403, 394)
        Me.tabIOType.TabIndex = 1
        Me.tabIOType.TabStop = False
        '
        'tpgAi
        '
        Me.tpgAi.BackColor = System.Drawing.Color.LightGray
        Me.tpgAi.Controls.Add(Me.lblBias)
        Me.tpgAi.Controls.Add(Me.lblZero)
        Me.tpgAi.Controls.Add(Me.chkAiEnb)
        Me.tpgAi.Controls.Add(Me.Label41)
        Me.tpgAi.Controls.Add(Me.lblSpan)
        Me.tpgAi.Controls.Add(Me.lblAi)
        Me.tpgAi.Controls.Add(Me.Label42)
        Me.tpgAi.Controls.Add(Me.txtAiRter)
        Me.tpgAi.Controls.Add(Me.Label43)
        Me.tpgAi.Controls.Add(Me.txtAiMinScal)
        Me.tpgAi.Controls.Add(Me.txtAiMaxScal)
        Me.tpgAi.Controls.Add(Me.txtAiMinIn)
        Me.tpgAi.Controls.Add(Me.txtAiMaxIn)
        Me.tpgAi.Controls.Add(Me.lblRter)
        Me.tpgAi.Controls.Add(Me.Label20)
        Me.tpgAi.Controls.Add(Me.Label21)
        Me.tpgAi.Controls.Add(Me.Label22)
        Me.tpgAi.Controls.Add(Me.Label23)
        Me.tpgAi.Controls.Add(Me.cmbAiType)
        Me.tpgAi.Controls.Add(Me.Label24)
        Me.tpgAi.Controls.Add(Me.Label25)
        Me.tpgAi.Controls.Add(Me.Label26)
        Me.tpgAi.Controls.Add(Me.Label27)
        Me.tpgAi.Controls.Add(Me.nudAiPoint)
        Me.tpgAi.Controls.Add(Me.txtAiUnit)
        Me.tpgAi.Controls.Add(Me.txtAiName)
        Me.tpgAi.Location = New System.Drawing.Point(4, 22)
        Me.tpgAi.Name = "tpgAi"
        Me.tpgAi.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgAi.Size = New System.Drawing.Size(395, 368)
        Me.tpgAi.TabIndex = 0
        Me.tpgAi.Text = "AnalogInput"
        '
        'lblBias
        '
        Me.lblBias.AutoSize = True
        Me.lblBias.BackColor = System.Drawing.Color.Transparent
        Me.lblBias.ForeColor = System.Drawing.Color.Black
        Me.lblBias.Location = New System.Drawing.Point(92, 301)
        Me.lblBias.Name = "lblBias"
        Me.lblBias.Size = New System.Drawing.Size(34, 13)
        Me.lblBias.TabIndex = 237
        Me.lblBias.Text = "Value"
        '
        'lblZero
        '
        Me.lblZero.AutoSize = True
        Me.lblZero.BackColor = System.Drawing.Color.Transparent
        Me.lblZero.ForeColor = System.Drawing.Color.Black
        Me.lblZero.Location = New System.Drawing.Point(92, 281)
        Me.lblZero.Name = "lblZero"
        Me.lblZero.Size = New System.Drawing.Size(34, 13)
        Me.lblZero.TabIndex = 236
        Me.lblZero.Text = "Value"
        '
        'chkAiEnb
        '
        Me.chkAiEnb.AutoSize = True
        Me.chkAiEnb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAiEnb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkAiEnb.Location = New System.Drawing.Point(29, 227)
        Me.chkAiEnb.Name = "chkAiEnb"
        Me.chkAiEnb.Size = New System.Drawing.Size(97, 17)
        Me.chkAiEnb.TabIndex = 231
        Me.chkAiEnb.Text = "Record Enable"
        Me.chkAiEnb.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label41.Location = New System.Drawing.Point(31, 261)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 13)
        Me.Label41.TabIndex = 235
        Me.Label41.Text = "Span"
        '
        'lblSpan
        '
        Me.lblSpan.AutoSize = True
        Me.lblSpan.BackColor = System.Drawing.Color.Transparent
        Me.lblSpan.ForeColor = System.Drawing.Color.Black
        Me.lblSpan.Location = New System.Drawing.Point(92, 261)
        Me.lblSpan.Name = "lblSpan"
        Me.lblSpan.Size = New System.Drawing.Size(34, 13)
        Me.lblSpan.TabIndex = 232
        Me.lblSpan.Text = "Value"
        '
        'lblAi
        '
        Me.lblAi.AutoSize = True
        Me.lblAi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblAi.Location = New System.Drawing.Point(148, 18)
        Me.lblAi.Name = "lblAi"
        Me.lblAi.Size = New System.Drawing.Size(112, 20)
        Me.lblAi.TabIndex = 230
        Me.lblAi.Text = "Analog Input"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label42.Location = New System.Drawing.Point(31, 301)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(27, 13)
        Me.Label42.TabIndex = 234
        Me.Label42.Text = "Bias"
        '
        'txtAiRter
        '
        Me.txtAiRter.Location = New System.Drawing.Point(272, 126)
        Me.txtAiRter.Name = "txtAiRter"
        Me.txtAiRter.Size = New System.Drawing.Size(96, 20)
        Me.txtAiRter.TabIndex = 217
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label43.Location = New System.Drawing.Point(31, 281)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 13)
        Me.Label43.TabIndex = 233
        Me.Label43.Text = "Zero"
        '
        'txtAiMinScal
        '
        Me.txtAiMinScal.Location = New System.Drawing.Point(272, 192)
        Me.txtAiMinScal.Name = "txtAiMinScal"
        Me.txtAiMinScal.Size = New System.Drawing.Size(96, 20)
        Me.txtAiMinScal.TabIndex = 224
        '
        'txtAiMaxScal
        '
        Me.txtAiMaxScal.Location = New System.Drawing.Point(95, 192)
        Me.txtAiMaxScal.Name = "txtAiMaxScal"
        Me.txtAiMaxScal.Size = New System.Drawing.Size(96, 20)
        Me.txtAiMaxScal.TabIndex = 222
        '
        'txtAiMinIn
        '
        Me.txtAiMinIn.Location = New System.Drawing.Point(272, 159)
        Me.txtAiMinIn.Name = "txtAiMinIn"
        Me.txtAiMinIn.Size = New System.Drawing.Size(96, 20)
        Me.txtAiMinIn.TabIndex = 221
        '
        'txtAiMaxIn
        '
        Me.txtAiMaxIn.Location = New System.Drawing.Point(95, 159)
        Me.txtAiMaxIn.Name = "txtAiMaxIn"
        Me.txtAiMaxIn.Size = New System.Drawing.Size(96, 20)
        Me.txtAiMaxIn.TabIndex = 218
        '
        'lblRter
        '
        Me.lblRter.AutoSize = True
        Me.lblRter.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblRter.Location = New System.Drawing.Point(202, 130)
        Me.lblRter.Name = "lblRter"
        Me.lblRter.Size = New System.Drawing.Size(68, 13)
        Me.lblRter.TabIndex = 229
        Me.lblRter.Text = "R Terminator"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label20.Location = New System.Drawing.Point(202, 196)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 228
        Me.Label20.Text = "Min Scale"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label21.Location = New System.Drawing.Point(31, 196)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(57, 13)
        Me.Label21.TabIndex = 227
        Me.Label21.Text = "Max Scale"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label22.Location = New System.Drawing.Point(202, 163)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 13)
        Me.Label22.TabIndex = 226
        Me.Label22.Text = "Min Input"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label23.Location = New System.Drawing.Point(31, 163)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 13)
        Me.Label23.TabIndex = 225
        Me.Label23.Text = "Max Input"
        '
        'cmbAiType
        '
        Me.cmbAiType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAiType.FormattingEnabled = True
        Me.cmbAiType.Items.AddRange(New Object() {"Not Use", "--- TC ---", "TC Type R", "TC Type S", "TC Type K", "TC Type E", "TC Type J", "TC Type T", "TC Type B", "-- RTD --", "Cu 10", "Pt 100", "Pt 1000", "----- R -----", "0 - 600 Ohm", "0 - 1.2K Ohm", "0 - 4K Ohm", "--- Volt ---", "0 - 80mV", "0 - 150mV", "0 - 1V", "0 - 5V", "0 - 15V", "0 - 30V", "---- mA ----", "4 - 20mA", "0 - 20mA", "0 - 40mA"})
        Me.cmbAiType.Location = New System.Drawing.Point(95, 61)
        Me.cmbAiType.Name = "cmbAiType"
        Me.cmbAiType.Size = New System.Drawing.Size(96, 21)
        Me.cmbAiType.TabIndex = 212
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label24.Location = New System.Drawing.Point(31, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 13)
        Me.Label24.TabIndex = 223
        Me.Label24.Text = "Type"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label25.Location = New System.Drawing.Point(31, 130)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 13)
        Me.Label25.TabIndex = 220
        Me.Label25.Text = "Point"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label26.Location = New System.Drawing.Point(202, 97)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(26, 13)
        Me.Label26.TabIndex = 219
        Me.Label26.Text = "Unit"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label27.Location = New System.Drawing.Point(31, 97)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 13)
        Me.Label27.TabIndex = 216
        Me.Label27.Text = "Name"
        '
        'nudAiPoint
        '
        Me.nudAiPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudAiPoint.Location = New System.Drawing.Point(95, 126)
        Me.nudAiPoint.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudAiPoint.Name = "nudAiPoint"
        Me.nudAiPoint.Size = New System.Drawing.Size(30, 20)
        Me.nudAiPoint.TabIndex = 215
        '
        'txtAiUnit
        '
        Me.txtAiUnit.Location = New System.Drawing.Point(272, 93)
        Me.txtAiUnit.MaxLength = 10
        Me.txtAiUnit.Name = "txtAiUnit"
        Me.txtAiUnit.Size = New System.Drawing.Size(96, 20)
        Me.txtAiUnit.TabIndex = 214
        '
        'txtAiName
        '
        Me.txtAiName.Location = New System.Drawing.Point(95, 93)
        Me.txtAiName.MaxLength = 12
        Me.txtAiName.Name = "txtAiName"
        Me.txtAiName.Size = New System.Drawing.Size(96, 20)
        Me.txtAiName.TabIndex = 213
        '
        'tpgDi
        '
        Me.tpgDi.BackColor = System.Drawing.Color.LightGray
        Me.tpgDi.Controls.Add(Me.chkDiEnb)
        Me.tpgDi.Controls.Add(Me.txtDiOfflbl)
        Me.tpgDi.Controls.Add(Me.txtDiOnlbl)
        Me.tpgDi.Controls.Add(Me.Label2)
        Me.tpgDi.Controls.Add(Me.Label3)
        Me.tpgDi.Controls.Add(Me.Label1)
        Me.tpgDi.Controls.Add(Me.txtDiName)
        Me.tpgDi.Controls.Add(Me.lblDi)
        Me.tpgDi.Location = New System.Drawing.Point(4, 22)
        Me.tpgDi.Name = "tpgDi"
        Me.tpgDi.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgDi.Size = New System.Drawing.Size(395, 368)
        Me.tpgDi.TabIndex = 1
        Me.tpgDi.Text = "Digital Input"
        '
        'chkDiEnb
        '
        Me.chkDiEnb.AutoSize = True
        Me.chkDiEnb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDiEnb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkDiEnb.Location = New System.Drawing.Point(30, 155)
        Me.chkDiEnb.Name = "chkDiEnb"
        Me.chkDiEnb.Size = New System.Drawing.Size(97, 17)
        Me.chkDiEnb.TabIndex = 238
        Me.chkDiEnb.Text = "Record Enable"
        Me.chkDiEnb.UseVisualStyleBackColor = True
        '
        'txtDiOfflbl
        '
        Me.txtDiOfflbl.Location = New System.Drawing.Point(275, 110)
        Me.txtDiOfflbl.MaxLength = 10
        Me.txtDiOfflbl.Name = "txtDiOfflbl"
        Me.txtDiOfflbl.Size = New System.Drawing.Size(96, 20)
        Me.txtDiOfflbl.TabIndex = 235
        '
        'txtDiOnlbl
        '
        Me.txtDiOnlbl.Location = New System.Drawing.Point(96, 110)
        Me.txtDiOnlbl.MaxLength = 10
        Me.txtDiOnlbl.Name = "txtDiOnlbl"
        Me.txtDiOnlbl.Size = New System.Drawing.Size(96, 20)
        Me.txtDiOnlbl.TabIndex = 234
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(210, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 237
        Me.Label2.Text = "Off Label"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(32, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 236
        Me.Label3.Text = "On Label"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(32, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 233
        Me.Label1.Text = "Name"
        '
        'txtDiName
        '
        Me.txtDiName.Location = New System.Drawing.Point(96, 64)
        Me.txtDiName.MaxLength = 10
        Me.txtDiName.Name = "txtDiName"
        Me.txtDiName.Size = New System.Drawing.Size(96, 20)
        Me.txtDiName.TabIndex = 232
        '
        'lblDi
        '
        Me.lblDi.AutoSize = True
        Me.lblDi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblDi.Location = New System.Drawing.Point(151, 23)
        Me.lblDi.Name = "lblDi"
        Me.lblDi.Size = New System.Drawing.Size(107, 20)
        Me.lblDi.TabIndex = 231
        Me.lblDi.Text = "Digital Input"
        '
        'tpgDo
        '
        Me.tpgDo.BackColor = System.Drawing.Color.LightGray
        Me.tpgDo.Controls.Add(Me.chkDoEnb)
        Me.tpgDo.Controls.Add(Me.txtDoOfflbl)
        Me.tpgDo.Controls.Add(Me.txtDoOnlbl)
        Me.tpgDo.Controls.Add(Me.Label10)
        Me.tpgDo.Controls.Add(Me.Label11)
        Me.tpgDo.Controls.Add(Me.Label12)
        Me.tpgDo.Controls.Add(Me.txtDoName)
        Me.tpgDo.Controls.Add(Me.lblDo)
        Me.tpgDo.Location = New System.Drawing.Point(4, 22)
        Me.tpgDo.Name = "tpgDo"
        Me.tpgDo.Size = New System.Drawing.Size(395, 368)
        Me.tpgDo.TabIndex = 3
        Me.tpgDo.Text = "Digital Output"
        '
        'chkDoEnb
        '
        Me.chkDoEnb.AutoSize = True
        Me.chkDoEnb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDoEnb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkDoEnb.Location = New System.Drawing.Point(30, 155)
        Me.chkDoEnb.Name = "chkDoEnb"
        Me.chkDoEnb.Size = New System.Drawing.Size(97, 17)
        Me.chkDoEnb.TabIndex = 246
        Me.chkDoEnb.Text = "Record Enable"
        Me.chkDoEnb.UseVisualStyleBackColor = True
        '
        'txtDoOfflbl
        '
        Me.txtDoOfflbl.Location = New System.Drawing.Point(275, 110)
        Me.txtDoOfflbl.MaxLength = 10
        Me.txtDoOfflbl.Name = "txtDoOfflbl"
        Me.txtDoOfflbl.Size = New System.Drawing.Size(96, 20)
        Me.txtDoOfflbl.TabIndex = 243
        '
        'txtDoOnlbl
        '
        Me.txtDoOnlbl.Location = New System.Drawing.Point(96, 110)
        Me.txtDoOnlbl.MaxLength = 10
        Me.txtDoOnlbl.Name = "txtDoOnlbl"
        Me.txtDoOnlbl.Size = New System.Drawing.Size(96, 20)
        Me.txtDoOnlbl.TabIndex = 242
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label10.Location = New System.Drawing.Point(210, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 245
        Me.Label10.Text = "Off Label"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label11.Location = New System.Drawing.Point(32, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 244
        Me.Label11.Text = "On Label"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label12.Location = New System.Drawing.Point(32, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 241
        Me.Label12.Text = "Name"
        '
        'txtDoName
        '
        Me.txtDoName.Location = New System.Drawing.Point(96, 64)
        Me.txtDoName.MaxLength = 10
        Me.txtDoName.Name = "txtDoName"
        Me.txtDoName.Size = New System.Drawing.Size(96, 20)
        Me.txtDoName.TabIndex = 240
        '
        'lblDo
        '
        Me.lblDo.AutoSize = True
        Me.lblDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblDo.Location = New System.Drawing.Point(144, 23)
        Me.lblDo.Name = "lblDo"
        Me.lblDo.Size = New System.Drawing.Size(120, 20)
        Me.lblDo.TabIndex = 239
        Me.lblDo.Text = "Digital Output"
        '
        'tpgCt
        '
        Me.tpgCt.BackColor = System.Drawing.Color.LightGray
        Me.tpgCt.Controls.Add(Me.txtCtOffset)
        Me.tpgCt.Controls.Add(Me.txtCtMulti)
        Me.tpgCt.Controls.Add(Me.Label13)
        Me.tpgCt.Controls.Add(Me.Label14)
        Me.tpgCt.Controls.Add(Me.Label16)
        Me.tpgCt.Controls.Add(Me.Label17)
        Me.tpgCt.Controls.Add(Me.Label18)
        Me.tpgCt.Controls.Add(Me.nudCtPoint)
        Me.tpgCt.Controls.Add(Me.txtCtUnit)
        Me.tpgCt.Controls.Add(Me.txtCtName)
        Me.tpgCt.Controls.Add(Me.chkCtEnb)
        Me.tpgCt.Controls.Add(Me.lblCt)
        Me.tpgCt.Location = New System.Drawing.Point(4, 22)
        Me.tpgCt.Name = "tpgCt"
        Me.tpgCt.Size = New System.Drawing.Size(395, 368)
        Me.tpgCt.TabIndex = 2
        Me.tpgCt.Text = "Counter"
        '
        'txtCtOffset
        '
        Me.txtCtOffset.Location = New System.Drawing.Point(272, 127)
        Me.txtCtOffset.Name = "txtCtOffset"
        Me.txtCtOffset.Size = New System.Drawing.Size(96, 20)
        Me.txtCtOffset.TabIndex = 241
        '
        'txtCtMulti
        '
        Me.txtCtMulti.Location = New System.Drawing.Point(95, 127)
        Me.txtCtMulti.Name = "txtCtMulti"
        Me.txtCtMulti.Size = New System.Drawing.Size(96, 20)
        Me.txtCtMulti.TabIndex = 238
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label13.Location = New System.Drawing.Point(225, 131)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 243
        Me.Label13.Text = "Offset"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label14.Location = New System.Drawing.Point(31, 131)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 242
        Me.Label14.Text = "Multiplier"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label16.Location = New System.Drawing.Point(31, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 240
        Me.Label16.Text = "Point"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label17.Location = New System.Drawing.Point(225, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 13)
        Me.Label17.TabIndex = 239
        Me.Label17.Text = "Unit"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label18.Location = New System.Drawing.Point(31, 65)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 236
        Me.Label18.Text = "Name"
        '
        'nudCtPoint
        '
        Me.nudCtPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudCtPoint.Location = New System.Drawing.Point(95, 94)
        Me.nudCtPoint.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudCtPoint.Name = "nudCtPoint"
        Me.nudCtPoint.Size = New System.Drawing.Size(30, 20)
        Me.nudCtPoint.TabIndex = 235
        '
        'txtCtUnit
        '
        Me.txtCtUnit.Location = New System.Drawing.Point(272, 61)
        Me.txtCtUnit.MaxLength = 10
        Me.txtCtUnit.Name = "txtCtUnit"
        Me.txtCtUnit.Size = New System.Drawing.Size(96, 20)
        Me.txtCtUnit.TabIndex = 234
        '
        'txtCtName
        '
        Me.txtCtName.Location = New System.Drawing.Point(95, 61)
        Me.txtCtName.MaxLength = 10
        Me.txtCtName.Name = "txtCtName"
        Me.txtCtName.Size = New System.Drawing.Size(96, 20)
        Me.txtCtName.TabIndex = 233
        '
        'chkCtEnb
        '
        Me.chkCtEnb.AutoSize = True
        Me.chkCtEnb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCtEnb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkCtEnb.Location = New System.Drawing.Point(30, 166)
        Me.chkCtEnb.Name = "chkCtEnb"
        Me.chkCtEnb.Size = New System.Drawing.Size(97, 17)
        Me.chkCtEnb.TabIndex = 232
        Me.chkCtEnb.Text = "Record Enable"
        Me.chkCtEnb.UseVisualStyleBackColor = True
        '
        'lblCt
        '
        Me.lblCt.AutoSize = True
        Me.lblCt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblCt.Location = New System.Drawing.Point(163, 25)
        Me.lblCt.Name = "lblCt"
        Me.lblCt.Size = New System.Drawing.Size(73, 20)
        Me.lblCt.TabIndex = 231
        Me.lblCt.Text = "Counter"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.tspb1})
        Me.ToolStripStatusLabel2.Location = New System.Drawing.Point(0, 533)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(710, 22)
        Me.ToolStripStatusLabel2.TabIndex = 75
        Me.ToolStripStatusLabel2.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(630, 17)
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tspb1
        '
        Me.tspb1.AutoSize = False
        Me.tspb1.Maximum = 20
        Me.tspb1.Name = "tspb1"
        Me.tspb1.Size = New System.Drawing.Size(100, 16)
        Me.tspb1.Visible = False
        '
        'msp1
        '
        Me.msp1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.msp1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiModule, Me.tsmiHelp})
        Me.msp1.Location = New System.Drawing.Point(0, 0)
        Me.msp1.Name = "msp1"
        Me.msp1.Size = New System.Drawing.Size(710, 24)
        Me.msp1.TabIndex = 75
        Me.msp1.Text = "MenuStrip1"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExit})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(35, 20)
        Me.tsmiFile.Text = "&File"
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(92, 22)
        Me.tsmiExit.Text = "E&xit"
        Me.tsmiExit.ToolTipText = "End Program"
        '
        'tsmiModule
        '
        Me.tsmiModule.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSearchMdu, Me.tsmiAddMdu})
        Me.tsmiModule.Name = "tsmiModule"
        Me.tsmiModule.Size = New System.Drawing.Size(53, 20)
        Me.tsmiModule.Text = "&Module"
        '
        'tsmiSearchMdu
        '
        Me.tsmiSearchMdu.Image = CType(resources.GetObject("tsmiSearchMdu.Image"), System.Drawing.Image)
        Me.tsmiSearchMdu.Name = "tsmiSearchMdu"
        Me.tsmiSearchMdu.Size = New System.Drawing.Size(144, 22)
        Me.tsmiSearchMdu.Text = "Search Module"
        '
        'tsmiAddMdu
        '
        Me.tsmiAddMdu.Image = CType(resources.GetObject("tsmiAddMdu.Image"), System.Drawing.Image)
        Me.tsmiAddMdu.Name = "tsmiAddMdu"
        Me.tsmiAddMdu.Size = New System.Drawing.Size(144, 22)
        Me.tsmiAddMdu.Text = "Add Module"
        '
        'tsmiHelp
        '
        Me.tsmiHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewHelp, Me.ToolStripSeparator1, Me.tsmiAbout})
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.Size = New System.Drawing.Size(40, 20)
        Me.tsmiHelp.Text = "&Help"
        '
        'tsmiViewHelp
        '
        Me.tsmiViewHelp.Image = CType(resources.GetObject("tsmiViewHelp.Image"), System.Drawing.Image)
        Me.tsmiViewHelp.Name = "tsmiViewHelp"
        Me.tsmiViewHelp.Size = New System.Drawing.Size(162, 22)
        Me.tsmiViewHelp.Text = "&View Help"
        Me.tsmiViewHelp.ToolTipText = "View Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(162, 22)
        Me.tsmiAbout.Text = "About RC32 Utility"
        Me.tsmiAbout.ToolTipText = "About Program"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.spc1)
        Me.Panel1.Location = New System.Drawing.Point(2, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 478)
        Me.Panel1.TabIndex = 77
        '
        'spc1
        '
        Me.spc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spc1.Location = New System.Drawing.Point(0, 0)
        Me.spc1.Name = "spc1"
        '
        'spc1.Panel1
        '
        Me.spc1.Panel1.Controls.Add(Me.Panel2)
        Me.spc1.Panel1.Controls.Add(Me.GroupBox2)
        Me.spc1.Panel1.Controls.Add(Me.GroupBox1)
        Me.spc1.Panel1.Enabled = False
        Me.spc1.Panel1.ForeColor = System.Drawing.Color.Blue
        '
        'spc1.Panel2
        '
        Me.spc1.Panel2.Controls.Add(Me.dgvMdu)
        Me.spc1.Size = New System.Drawing.Size(710, 478)
        Me.spc1.SplitterDistance = 246
        Me.spc1.TabIndex = 75
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.lblOpM)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.lblRTO)
        Me.Panel2.Location = New System.Drawing.Point(7, 413)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 62)
        Me.Panel2.TabIndex = 208
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(5, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 195
        Me.Label32.Text = "Operation Mode"
        '
        'lblOpM
        '
        Me.lblOpM.AutoSize = True
        Me.lblOpM.ForeColor = System.Drawing.Color.Blue
        Me.lblOpM.Location = New System.Drawing.Point(109, 12)
        Me.lblOpM.Name = "lblOpM"
        Me.lblOpM.Size = New System.Drawing.Size(83, 13)
        Me.lblOpM.TabIndex = 207
        Me.lblOpM.Text = "Operation Mode"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(5, 37)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(98, 13)
        Me.Label31.TabIndex = 194
        Me.Label31.Text = "Response TimeOut"
        '
        'lblRTO
        '
        Me.lblRTO.AutoSize = True
        Me.lblRTO.ForeColor = System.Drawing.Color.Blue
        Me.lblRTO.Location = New System.Drawing.Point(109, 37)
        Me.lblRTO.Name = "lblRTO"
        Me.lblRTO.Size = New System.Drawing.Size(98, 13)
        Me.lblRTO.TabIndex = 206
        Me.lblRTO.Text = "Response TimeOut"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.NavajoWhite
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.lblPtcVer)
        Me.GroupBox2.Controls.Add(Me.lblDhcp)
        Me.GroupBox2.Controls.Add(Me.lblMac)
        Me.GroupBox2.Controls.Add(Me.lblName)
        Me.GroupBox2.Controls.Add(Me.lblDefg)
        Me.GroupBox2.Controls.Add(Me.lblNet)
        Me.GroupBox2.Controls.Add(Me.lblIP)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 194)
        Me.GroupBox2.TabIndex = 199
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Network"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(5, 169)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(84, 13)
        Me.Label33.TabIndex = 206
        Me.Label33.Text = "Protocol Version"
        '
        'lblPtcVer
        '
        Me.lblPtcVer.AutoSize = True
        Me.lblPtcVer.ForeColor = System.Drawing.Color.Blue
        Me.lblPtcVer.Location = New System.Drawing.Point(109, 169)
        Me.lblPtcVer.Name = "lblPtcVer"
        Me.lblPtcVer.Size = New System.Drawing.Size(33, 13)
        Me.lblPtcVer.TabIndex = 205
        Me.lblPtcVer.Text = "None"
        '
        'lblDhcp
        '
        Me.lblDhcp.AutoSize = True
        Me.lblDhcp.ForeColor = System.Drawing.Color.Blue
        Me.lblDhcp.Location = New System.Drawing.Point(109, 146)
        Me.lblDhcp.Name = "lblDhcp"
        Me.lblDhcp.Size = New System.Drawing.Size(37, 13)
        Me.lblDhcp.TabIndex = 204
        Me.lblDhcp.Text = "DHCP"
        '
        'lblMac
        '
        Me.lblMac.AutoSize = True
        Me.lblMac.ForeColor = System.Drawing.Color.Blue
        Me.lblMac.Location = New System.Drawing.Point(109, 49)
        Me.lblMac.Name = "lblMac"
        Me.lblMac.Size = New System.Drawing.Size(69, 13)
        Me.lblMac.TabIndex = 203
        Me.lblMac.Text = "Mac Address"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.ForeColor = System.Drawing.Color.Blue
        Me.lblName.Location = New System.Drawing.Point(109, 26)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(73, 13)
        Me.lblName.TabIndex = 202
        Me.lblName.Text = "Module Name"
        '
        'lblDefg
        '
        Me.lblDefg.AutoSize = True
        Me.lblDefg.ForeColor = System.Drawing.Color.Blue
        Me.lblDefg.Location = New System.Drawing.Point(109, 121)
        Me.lblDefg.Name = "lblDefg"
        Me.lblDefg.Size = New System.Drawing.Size(86, 13)
        Me.lblDefg.TabIndex = 201
        Me.lblDefg.Text = "Default Gateway"
        '
        'lblNet
        '
        Me.lblNet.AutoSize = True
        Me.lblNet.ForeColor = System.Drawing.Color.Blue
        Me.lblNet.Location = New System.Drawing.Point(109, 97)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(53, 13)
        Me.lblNet.TabIndex = 200
        Me.lblNet.Text = "Net Mask"
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.ForeColor = System.Drawing.Color.Blue
        Me.lblIP.Location = New System.Drawing.Point(109, 73)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(58, 13)
        Me.lblIP.TabIndex = 199
        Me.lblIP.Text = "IP Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(5, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Module Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(5, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "IP Address"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(5, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Net Mask"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(5, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Mac Address"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(5, 146)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 65
        Me.Label9.Text = "DHCP"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(5, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Default Gateway"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox1.Controls.Add(Me.lblBaudRate)
        Me.GroupBox1.Controls.Add(Me.lblDataBit)
        Me.GroupBox1.Controls.Add(Me.lblSIf)
        Me.GroupBox1.Controls.Add(Me.lblParity)
        Me.GroupBox1.Controls.Add(Me.lblFlow)
        Me.GroupBox1.Controls.Add(Me.lblStopBit)
        Me.GroupBox1.Controls.Add(Me.lbl2)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(7, 212)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 176)
        Me.GroupBox1.TabIndex = 198
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Serial Port"
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.ForeColor = System.Drawing.Color.Blue
        Me.lblBaudRate.Location = New System.Drawing.Point(109, 26)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(58, 13)
        Me.lblBaudRate.TabIndex = 205
        Me.lblBaudRate.Text = "Baud Rate"
        '
        'lblDataBit
        '
        Me.lblDataBit.AutoSize = True
        Me.lblDataBit.ForeColor = System.Drawing.Color.Blue
        Me.lblDataBit.Location = New System.Drawing.Point(109, 51)
        Me.lblDataBit.Name = "lblDataBit"
        Me.lblDataBit.Size = New System.Drawing.Size(50, 13)
        Me.lblDataBit.TabIndex = 206
        Me.lblDataBit.Text = "Data Bits"
        '
        'lblSIf
        '
        Me.lblSIf.AutoSize = True
        Me.lblSIf.ForeColor = System.Drawing.Color.Blue
        Me.lblSIf.Location = New System.Drawing.Point(109, 151)
        Me.lblSIf.Name = "lblSIf"
        Me.lblSIf.Size = New System.Drawing.Size(78, 13)
        Me.lblSIf.TabIndex = 210
        Me.lblSIf.Text = "Serial Interface"
        '
        'lblParity
        '
        Me.lblParity.AutoSize = True
        Me.lblParity.ForeColor = System.Drawing.Color.Blue
        Me.lblParity.Location = New System.Drawing.Point(109, 76)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(33, 13)
        Me.lblParity.TabIndex = 207
        Me.lblParity.Text = "Parity"
        '
        'lblFlow
        '
        Me.lblFlow.AutoSize = True
        Me.lblFlow.ForeColor = System.Drawing.Color.Blue
        Me.lblFlow.Location = New System.Drawing.Point(109, 126)
        Me.lblFlow.Name = "lblFlow"
        Me.lblFlow.Size = New System.Drawing.Size(29, 13)
        Me.lblFlow.TabIndex = 209
        Me.lblFlow.Text = "Flow"
        '
        'lblStopBit
        '
        Me.lblStopBit.AutoSize = True
        Me.lblStopBit.ForeColor = System.Drawing.Color.Blue
        Me.lblStopBit.Location = New System.Drawing.Point(109, 101)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(44, 13)
        Me.lblStopBit.TabIndex = 208
        Me.lblStopBit.Text = "Stop Bit"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl2.Location = New System.Drawing.Point(5, 24)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(58, 13)
        Me.lbl2.TabIndex = 70
        Me.lbl2.Text = "Baud Rate"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(5, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 13)
        Me.Label28.TabIndex = 71
        Me.Label28.Text = "Data Bits"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(5, 149)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 13)
        Me.Label29.TabIndex = 77
        Me.Label29.Text = "Serial Interface"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(5, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 72
        Me.Label19.Text = "Parity"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(5, 124)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 75
        Me.Label30.Text = "Flow"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(5, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 73
        Me.Label15.Text = "Stop Bit"
        '
        'dgvMdu
        '
        Me.dgvMdu.AllowUserToAddRows = False
        Me.dgvMdu.AllowUserToDeleteRows = False
        Me.dgvMdu.AllowUserToResizeRows = False
        Me.dgvMdu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMdu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cModuleName, Me.cMacAddress, Me.cIPAddress, Me.cStatus})
        Me.dgvMdu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMdu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgvMdu.Location = New System.Drawing.Point(0, 0)
        Me.dgvMdu.MultiSelect = False
        Me.dgvMdu.Name = "dgvMdu"
        Me.dgvMdu.ReadOnly = True
        Me.dgvMdu.RowHeadersVisible = False
        Me.dgvMdu.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMdu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMdu.Size = New System.Drawing.Size(460, 478)
        Me.dgvMdu.TabIndex = 13
        '
        'cModuleName
        '
        Me.cModuleName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.cModuleName.DefaultCellStyle = DataGridViewCellStyle1
        Me.cModuleName.HeaderText = "Module Name"
        Me.cModuleName.Name = "cModuleName"
        Me.cModuleName.ReadOnly = True
        Me.cModuleName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cModuleName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cMacAddress
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightGreen
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.cMacAddress.DefaultCellStyle = DataGridViewCellStyle2
        Me.cMacAddress.HeaderText = "Mac Address"
        Me.cMacAddress.Name = "cMacAddress"
        Me.cMacAddress.ReadOnly = True
        Me.cMacAddress.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cMacAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cMacAddress.Width = 129
        '
        'cIPAddress
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.cIPAddress.DefaultCellStyle = DataGridViewCellStyle3
        Me.cIPAddress.HeaderText = "IP Address"
        Me.cIPAddress.Name = "cIPAddress"
        Me.cIPAddress.ReadOnly = True
        Me.cIPAddress.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cIPAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cIPAddress.Width = 129
        '
        'cStatus
        '
        Me.cStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cStatus.HeaderText = "Status"
        Me.cStatus.Name = "cStatus"
        Me.cStatus.ReadOnly = True
        Me.cStatus.Visible = False
        '
        'pnl1
        '
        Me.pnl1.Controls.Add(Me.tspTool)
        Me.pnl1.Controls.Add(Me.Panel1)
        Me.pnl1.Controls.Add(Me.msp1)
        Me.pnl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl1.Location = New System.Drawing.Point(0, 0)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(710, 555)
        Me.pnl1.TabIndex = 0
        '
        'tspTool
        '
        Me.tspTool.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.tspTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSearch, Me.tsbAdd})
        Me.tspTool.Location = New System.Drawing.Point(0, 24)
        Me.tspTool.Name = "tspTool"
        Me.tspTool.Size = New System.Drawing.Size(710, 25)
        Me.tspTool.TabIndex = 78
        Me.tspTool.Text = "ToolStrip1"
        '
        'tsbSearch
        '
        Me.tsbSearch.Image = CType(resources.GetObject("tsbSearch.Image"), System.Drawing.Image)
        Me.tsbSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSearch.Name = "tsbSearch"
        Me.tsbSearch.Size = New System.Drawing.Size(97, 22)
        Me.tsbSearch.Text = "Search Module"
        '
        'tsbAdd
        '
        Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(83, 22)
        Me.tsbAdd.Text = "Add Module"
        '
        'ctmsMdu
        '
        Me.ctmsMdu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSearch, Me.tsmiAdd, Me.tsmiCfg, Me.tsmiRd, Me.tsmiReset, Me.tsmiSetDef})
        Me.ctmsMdu.Name = "ctmsCd"
        Me.ctmsMdu.Size = New System.Drawing.Size(163, 136)
        '
        'tsmiSearch
        '
        Me.tsmiSearch.Image = CType(resources.GetObject("tsmiSearch.Image"), System.Drawing.Image)
        Me.tsmiSearch.Name = "tsmiSearch"
        Me.tsmiSearch.Size = New System.Drawing.Size(162, 22)
        Me.tsmiSearch.Text = "Search Module"
        '
        'tsmiAdd
        '
        Me.tsmiAdd.Image = CType(resources.GetObject("tsmiAdd.Image"), System.Drawing.Image)
        Me.tsmiAdd.Name = "tsmiAdd"
        Me.tsmiAdd.Size = New System.Drawing.Size(162, 22)
        Me.tsmiAdd.Text = "Add Module"
        '
        'tsmiCfg
        '
        Me.tsmiCfg.Enabled = False
        Me.tsmiCfg.Image = CType(resources.GetObject("tsmiCfg.Image"), System.Drawing.Image)
        Me.tsmiCfg.Name = "tsmiCfg"
        Me.tsmiCfg.Size = New System.Drawing.Size(162, 22)
        Me.tsmiCfg.Text = "Configuration"
        '
        'tsmiRd
        '
        Me.tsmiRd.Enabled = False
        Me.tsmiRd.Image = CType(resources.GetObject("tsmiRd.Image"), System.Drawing.Image)
        Me.tsmiRd.Name = "tsmiRd"
        Me.tsmiRd.Size = New System.Drawing.Size(162, 22)
        Me.tsmiRd.Text = "Read Module"
        '
        'tsmiReset
        '
        Me.tsmiReset.Enabled = False
        Me.tsmiReset.Image = CType(resources.GetObject("tsmiReset.Image"), System.Drawing.Image)
        Me.tsmiReset.Name = "tsmiReset"
        Me.tsmiReset.Size = New System.Drawing.Size(162, 22)
        Me.tsmiReset.Text = "Reset Module"
        '
        'tsmiSetDef
        '
        Me.tsmiSetDef.Enabled = False
        Me.tsmiSetDef.Image = CType(resources.GetObject("tsmiSetDef.Image"), System.Drawing.Image)
        Me.tsmiSetDef.Name = "tsmiSetDef"
        Me.tsmiSetDef.Size = New System.Drawing.Size(162, 22)
        Me.tsmiSetDef.Text = "Set Default Config"
        '
        'tmrClr
        '
        Me.tmrClr.Interval = 2000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 555)
        Me.Controls.Add(Me.ToolStripStatusLabel2)
        Me.Controls.Add(Me.pnl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.spcIOConf.Panel1.ResumeLayout(False)
        Me.spcIOConf.Panel1.PerformLayout()
        Me.spcIOConf.Panel2.ResumeLayout(False)
        Me.spcIOConf.ResumeLayout(False)
        Me.tabIOType.ResumeLayout(False)
        Me.tpgAi.ResumeLayout(False)
        Me.tpgAi.PerformLayout()
        CType(Me.nudAiPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgDi.ResumeLayout(False)
        Me.tpgDi.PerformLayout()
        Me.tpgDo.ResumeLayout(False)
        Me.tpgDo.PerformLayout()
        Me.tpgCt.ResumeLayout(False)
        Me.tpgCt.PerformLayout()
        CType(Me.nudCtPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripStatusLabel2.ResumeLayout(False)
        Me.ToolStripStatusLabel2.PerformLayout()
        Me.msp1.ResumeLayout(False)
        Me.msp1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.spc1.Panel1.ResumeLayout(False)
        Me.spc1.Panel2.ResumeLayout(False)
        Me.spc1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvMdu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.tspTool.ResumeLayout(False)
        Me.tspTool.PerformLayout()
        Me.ctmsMdu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tmrDelayConnect As System.Windows.Forms.Timer
    Friend WithEvents tmrDispDelay As System.Windows.Forms.Timer

    Friend WithEvents spcIOConf As System.Windows.Forms.SplitContainer
    Friend WithEvents chkVsbDetail As System.Windows.Forms.CheckBox
    Friend WithEvents trvIO As System.Windows.Forms.TreeView
    Friend WithEvents tabIOType As System.Windows.Forms.TabControl
    Friend WithEvents tpgAi As System.Windows.Forms.TabPage
    Friend WithEvents lblBias As System.Windows.Forms.Label
    Friend WithEvents lblZero As System.Windows.Forms.Label
    Friend WithEvents chkAiEnb As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblSpan As System.Windows.Forms.Label
    Friend WithEvents lblAi As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtAiRter As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtAiMinScal As System.Windows.Forms.TextBox
    Friend WithEvents txtAiMaxScal As System.Windows.Forms.TextBox
    Friend WithEvents txtAiMinIn As System.Windows.Forms.TextBox
    Friend WithEvents txtAiMaxIn As System.Windows.Forms.TextBox
    Friend WithEvents lblRter As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbAiType As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents nudAiPoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAiUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtAiName As System.Windows.Forms.TextBox
    Friend WithEvents tpgDi As System.Windows.Forms.TabPage
    Friend WithEvents chkDiEnb As System.Windows.Forms.CheckBox
    Friend WithEvents txtDiOfflbl As System.Windows.Forms.TextBox
    Friend WithEvents txtDiOnlbl As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDiName As System.Windows.Forms.TextBox
    Friend WithEvents lblDi As System.Windows.Forms.Label
    Friend WithEvents tpgDo As System.Windows.Forms.TabPage
    Friend WithEvents chkDoEnb As System.Windows.Forms.CheckBox
    Friend WithEvents txtDoOfflbl As System.Windows.Forms.TextBox
    Friend WithEvents txtDoOnlbl As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDoName As System.Windows.Forms.TextBox
    Friend WithEvents lblDo As System.Windows.Forms.Label
    Friend WithEvents tpgCt As System.Windows.Forms.TabPage
    Friend WithEvents txtCtOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtCtMulti As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents nudCtPoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtCtUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtCtName As System.Windows.Forms.TextBox
    Friend WithEvents chkCtEnb As System.Windows.Forms.CheckBox
    Friend WithEvents lblCt As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tspb1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents msp1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiModule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiViewHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents spc1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvMdu As System.Windows.Forms.DataGridView
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents tspTool As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tsmiAddMdu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctmsMdu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmiSearchMdu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCfg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDefg As System.Windows.Forms.Label
    Friend WithEvents lblNet As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents lblMac As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblOpM As System.Windows.Forms.Label
    Friend WithEvents lblRTO As System.Windows.Forms.Label
    Friend WithEvents lblDhcp As System.Windows.Forms.Label
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lblDataBit As System.Windows.Forms.Label
    Friend WithEvents lblSIf As System.Windows.Forms.Label
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents lblFlow As System.Windows.Forms.Label
    Friend WithEvents lblStopBit As System.Windows.Forms.Label
    Friend WithEvents tsmiSetDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrClr As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cModuleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMacAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIPAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblPtcVer As System.Windows.Forms.Label

End Class
