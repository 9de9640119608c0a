Public Class frmAddMdu
    ''' <summary>
    ''' Stays empty unless OK accepts an address, so an empty value means the dialog was cancelled
    ''' or closed.
    ''' </summary>
    Public IP As String = ""


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ipdAddMdu.IsValid = False Then
            MessageBox.Show("IP incorrect. Please try again.", "Warning - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If ipdAddMdu.Text = "255.255.255.255" Then
            MessageBox.Show("IP cann't use '255.255.255.255'. Please insert new IP.", "Warning - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' An exact text match against any module's KeyIP rejects the address.
        For Each Mdu As clsModule In frmMain.Data.Modules
            If ipdAddMdu.Text = Mdu.KeyIP Then
                MessageBox.Show("IP (" & Mdu.KeyIP & ") is exist. Please insert new IP.", "Warning - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next

        IP = ipdAddMdu.Text
        Me.Close()

    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub


    Private Sub frmAddMdu_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ipdAddMdu.Focus()
    End Sub
End Class
