<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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

    Friend WithEvents tbcCfg As System.Windows.Forms.TabControl
    Friend WithEvents tbpMode As System.Windows.Forms.TabPage
    Friend WithEvents tbpNetwork As System.Windows.Forms.TabPage
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbpSerial As System.Windows.Forms.TabPage
    Friend WithEvents tbpModbus As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbDhcp As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSIf As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbFlow As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDataBit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents nudRTO As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbOpmPoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents tbcSet As System.Windows.Forms.TabControl
    Friend WithEvents tbpMst As System.Windows.Forms.TabPage
    Friend WithEvents ipdRIP8 As IPAddress
    Friend WithEvents ipdRIP7 As IPAddress
    Friend WithEvents ipdRIP6 As IPAddress
    Friend WithEvents ipdRIP5 As IPAddress
    Friend WithEvents ipdRIP4 As IPAddress
    Friend WithEvents ipdRIP3 As IPAddress
    Friend WithEvents ipdRIP2 As IPAddress
    Friend WithEvents ipdRIP1 As IPAddress
    Friend WithEvents lblMst8 As System.Windows.Forms.Label
    Friend WithEvents nudRPort8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMst7 As System.Windows.Forms.Label
    Friend WithEvents nudRPort7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMst6 As System.Windows.Forms.Label
    Friend WithEvents nudRPort6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMst5 As System.Windows.Forms.Label
    Friend WithEvents nudRPort5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMst4 As System.Windows.Forms.Label
    Friend WithEvents nudRPort4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMst3 As System.Windows.Forms.Label
    Friend WithEvents nudRPort3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMst2 As System.Windows.Forms.Label
    Friend WithEvents nudRPort2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents lblMst1 As System.Windows.Forms.Label
    Friend WithEvents nudRPort1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbpSlv As System.Windows.Forms.TabPage
    Friend WithEvents nudLsp8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLsp7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLsp6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLsp5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLsp4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLsp3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLsp2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLsp1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents cmbOpmTyp As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEnbNum As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudStSlv1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStSlv8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStSlv7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStSlv6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStSlv5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStSlv4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStSlv3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStSlv2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudATO1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSlv8 As System.Windows.Forms.Label
    Friend WithEvents lblSlv7 As System.Windows.Forms.Label
    Friend WithEvents lblSlv6 As System.Windows.Forms.Label
    Friend WithEvents lblSlv5 As System.Windows.Forms.Label
    Friend WithEvents lblSlv4 As System.Windows.Forms.Label
    Friend WithEvents lblSlv3 As System.Windows.Forms.Label
    Friend WithEvents lblSlv2 As System.Windows.Forms.Label
    Friend WithEvents lblSlv1 As System.Windows.Forms.Label
    Friend WithEvents nudATO8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio8 As System.Windows.Forms.ComboBox
    Friend WithEvents nudATO7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio7 As System.Windows.Forms.ComboBox
    Friend WithEvents nudATO6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio6 As System.Windows.Forms.ComboBox
    Friend WithEvents nudATO5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio5 As System.Windows.Forms.ComboBox
    Friend WithEvents nudATO4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio4 As System.Windows.Forms.ComboBox
    Friend WithEvents nudATO3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio3 As System.Windows.Forms.ComboBox
    Friend WithEvents nudATO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbPio2 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tbpAbout As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblMduName As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblMduVer As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMac6 As System.Windows.Forms.TextBox
    Friend WithEvents txtMac5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMac4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMac3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMac2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMac1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnWrMac As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents pnlOnDHCP As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ipdDefg As IPAddress
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ipdNet As IPAddress
    Friend WithEvents ipdIP As IPAddress
    Friend WithEvents nudSpSlv8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpSlv7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpSlv6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpSlv5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpSlv4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpSlv3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpSlv2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpSlv1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblTo8 As System.Windows.Forms.Label
    Friend WithEvents lblTo7 As System.Windows.Forms.Label
    Friend WithEvents lblTo6 As System.Windows.Forms.Label
    Friend WithEvents lblTo5 As System.Windows.Forms.Label
    Friend WithEvents lblTo4 As System.Windows.Forms.Label
    Friend WithEvents lblTo3 As System.Windows.Forms.Label
    Friend WithEvents lblTo2 As System.Windows.Forms.Label
    Friend WithEvents lblTo1 As System.Windows.Forms.Label

    Private mduSelected As clsModule
    Private ipdRIP() As IPAddress
    Private nudRPort() As System.Windows.Forms.NumericUpDown
    Private nudStSlv() As System.Windows.Forms.NumericUpDown
    Private nudSpSlv() As System.Windows.Forms.NumericUpDown
    Private nudLsp() As System.Windows.Forms.NumericUpDown
    Private cmbPio() As System.Windows.Forms.ComboBox
    Private nudATO() As System.Windows.Forms.NumericUpDown
    Private m_LanCtrls As New Collection
    Private lblMst() As System.Windows.Forms.Label
    Private lblTo() As System.Windows.Forms.Label
    Private lblSlv() As System.Windows.Forms.Label
    Private txtMac() As System.Windows.Forms.TextBox
End Class
