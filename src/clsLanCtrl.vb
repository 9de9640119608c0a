' Groups the controls that edit one numbered LAN entry so they can be handled as one unit. The
' constructor stores the caller's control references and builds the name from the order. Visible
' then shows or hides all ten controls with a single call.
Imports System.Runtime.InteropServices

Public Class clsLanCtrl
    Private m_Order As Byte
    ''' <summary>
    ''' The constructor always replaces this value. For example, order 3 gives LanCtrl3, so the
    ''' plain default lasts only until construction.
    ''' </summary>
    Private m_BaseName As String = "LanCtrl"

    Public ipdRIP As IPAddress
    Public nudRPort, nudStSlv, nudSpSlv, nudLsp As NumericUpDown
    Public cmbPio As ComboBox
    Public nudATO As NumericUpDown
    Public lblMst As Label
    Public lblTo As Label
    Public lblSlv As Label

    Public Sub New(ByVal Order As Byte, _
                   ByVal ipdRIP As IPAddress, ByVal nudRPort As NumericUpDown, _
                   ByVal nudStSlv As NumericUpDown, ByVal nudSpSlv As NumericUpDown, _
                   ByVal nudLsp As NumericUpDown, ByVal cmbPio As ComboBox, _
                   ByVal nudATO As NumericUpDown, ByVal lblMst As Label, _
                   ByVal lblTo As Label, ByVal lblSlv As Label)
        m_Order = Order
        m_BaseName = "LanCtrl" & Order.ToString
        Me.ipdRIP = ipdRIP
        Me.nudRPort = nudRPort
        Me.nudStSlv = nudStSlv
        Me.nudSpSlv = nudSpSlv
        Me.nudLsp = nudLsp
        Me.cmbPio = cmbPio
        Me.nudATO = nudATO
        Me.lblMst = lblMst
        Me.lblTo = lblTo
        Me.lblSlv = lblSlv
    End Sub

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

    ''' <summary>
    ''' Sets the same flag on every stored control. A control added as a new field must also be
    ''' added here, or it will stay on screen when the group is hidden.
    ''' </summary>
    Public Sub Visible(ByVal Visible As Boolean)
        ipdRIP.Visible = Visible
        nudRPort.Visible = Visible
        nudStSlv.Visible = Visible
        nudSpSlv.Visible = Visible
        nudLsp.Visible = Visible
        cmbPio.Visible = Visible
        nudATO.Visible = Visible
        lblMst.Visible = Visible
        lblTo.Visible = Visible
        lblSlv.Visible = Visible
    End Sub

End Class
