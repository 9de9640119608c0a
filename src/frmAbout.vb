Public Class frmAbout
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        llbWeb.Links.Add(0, 15, "www.mkr.example")


    End Sub
    ''' <summary>
    ''' LinkData is the address added in the constructor; Process.Start hands it to the default
    ''' browser.
    ''' </summary>
    Private Sub llbWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbWeb.LinkClicked
        Process.Start(e.Link.LinkData.ToString)

    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & frmMain.ProgramName

    End Sub
End Class
