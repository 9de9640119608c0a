' Handles the events of a module configuration dialog that reads and writes the settings of the
' module held in mduSelected. btnWrite_Click packs mduSelected into a fixed 412-byte image through
' DataWrite. It then sends a chain of commands through frmMain.SendCommand, and each command waits
' for an Ack to the previous one. btnWrMac_Click runs the same save-and-reset chain for a six-byte
' address written at offset 424. The combo handlers only change the form: they switch tabs, show
' or hide LAN controls, and lock or refill the DHCP fields.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Members Function of this Form"
#End Region

#Region "Properties of this Form"
    ''' <summary>
    ''' Builds the image that btnWrite_Click writes at offset 0. The layout is: 0 name (16 bytes),
    ''' 16 IP, 20 gateway, 24 netmask, 28 DHCP flag (4 bytes), 32–39 serial settings, 40–71 listen
    ''' data per port, 72–135 remote data per port, 136 response timeout, 138 operation mode,
    ''' 140–147 priorities, 148–403 slave IDs and 404–411 enable flags.
    ''' </summary>
    Private Function DataWrite() As Byte()
        ' The upper bound of 411 gives 412 bytes. The slots of any port missing from LanPorts keep
        ' their zero bytes.
        Dim ctpData(412 - 1) As Byte
        Dim iIndex As Integer

        With mduSelected
            System.Array.ConstrainedCopy(GetBytes(.Name, 16), 0, ctpData, 0, 16)
            System.Array.ConstrainedCopy(.IPAddressBytArr, 0, ctpData, 16, 4)
            System.Array.ConstrainedCopy(.DefaultGatewayBytArr, 0, ctpData, 20, 4)
            System.Array.ConstrainedCopy(.NetmaskBytArr, 0, ctpData, 24, 4)
            System.Array.ConstrainedCopy(GetBytes(CType(.EnableDHCP, UInt32)), 0, ctpData, 28, 4)
        End With

        With mduSelected.PortCfg
            ctpData(32) = .BaudRate
            ctpData(33) = .DataBit
            ctpData(34) = .Parity
            ctpData(35) = .StopBit
            ' Flow and TypCon are narrowed to UInt16 so that each takes exactly two bytes, at 36
            ' and 38.
            System.Array.ConstrainedCopy(GetBytes(CType(.Flow, UInt16)), 0, ctpData, 36, 2)
            System.Array.ConstrainedCopy(GetBytes(CType(.TypCon, UInt16)), 0, ctpData, 38, 2)
        End With

        iIndex = 0
        For Each LanPort As clsLanPort In mduSelected.LanPorts
            With LanPort
                ' Each port has a four-byte slot chosen by its Order, not by its place in the
                ' list. Order 1 maps to 40–43 and Order 8 to 68–71, which ends just before the
                ' remote block at 72.
                iIndex = (4 * (.Order - 1)) + 40
                System.Array.ConstrainedCopy(GetBytes(.ListenPort), 0, ctpData, iIndex, 2)
                System.Array.ConstrainedCopy(GetBytes(.AliveTMout), 0, ctpData, iIndex + 2, 2)
            End With
        Next

        iIndex = 0
        For Each LanPort As clsLanPort In mduSelected.LanPorts
            With LanPort
                ' Each port has an eight-byte slot: Order 1 maps to 72–79 and Order 8 to 128–135,
                ' which ends where ResponseTmOut starts at 136.
                iIndex = (8 * (.Order - 1)) + 72
                System.Array.ConstrainedCopy(.RemoteIPBytArr, 0, ctpData, iIndex, 4)
                ' Four bytes are copied here, so GetBytes(.RemotePort) must return at least four,
                ' or ConstrainedCopy throws.
                System.Array.ConstrainedCopy(GetBytes(.RemotePort), 0, ctpData, iIndex + 4, 4)
            End With
        Next

        With mduSelected
            System.Array.ConstrainedCopy(GetBytes(.ResponseTmOut), 0, ctpData, 136, 2)
            System.Array.ConstrainedCopy(GetBytes(CType(.OperationMode, UInt16)), 0, ctpData, 138, 2)
            ' SlaveIDs must hold at least 256 bytes. They fill 148–403, between the priority bytes
            ' and the enable flags.
            System.Array.ConstrainedCopy(.SlaveIDs, 0, ctpData, 148, 256)
        End With

        iIndex = 0
        For Each LanPort As clsLanPort In mduSelected.LanPorts
            With LanPort
                ' Each port has one priority byte: Order 1 maps to 140 and Order 8 to 147.
                iIndex = .Order - 1 + 140
                ctpData(iIndex) = .Piority
            End With
        Next

        For Each LanPort As clsLanPort In mduSelected.LanPorts
            With LanPort
                ' 140 + 264 = 404, so Order 1 maps to 404 and Order 8 to 411, the last byte of the
                ' array. A larger Order indexes past the end and throws.
                iIndex = .Order - 1 + 140 + 264
                If .Enable = True Then
                    ctpData(iIndex) = 1
                Else
                    ctpData(iIndex) = 0
                End If
            End With
        Next

        System.Array.ConstrainedCopy(mduSelected.SlaveIDs, 0, ctpData, 148, 256)

        Return ctpData
    End Function
#End Region

#Region "Event of this Form"

    ''' <summary>
    ''' First checks the typed IP. Then it sends four commands in order: the block write at 0, the
    ''' user type at 418, SaveConfig and ResetSystem. Each command goes out only after the previous
    ''' one returned Ack, and a missing reply stops the chain with a message.
    ''' </summary>
    Private Sub btnWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        Try
            ' The form is disabled before the prompt. Every Exit Sub below still passes through
            ' Finally, which restores the cursor and enables the form again.
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim ctrRes As MsgBoxResult = MessageBox.Show("Are you sure to write Module.", _
                                          "Question - " & frmMain.ProgramName, _
                                          MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                                          MessageBoxDefaultButton.Button2)
            ' Cancel is the default button, so pressing Enter at the prompt cancels the write.
            If ctrRes = MsgBoxResult.Cancel Then Exit Sub

            'Check Information correct
            For Each Mdu As clsModule In frmMain.Data.Modules
                ' Compares the typed IP text with the KeyIP string of every other module. The
                ' entry that Equals mduSelected is skipped, so keeping the module's own address is
                ' allowed.
                If Not Mdu.Equals(mduSelected) Then
                    If ipdIP.Text = Mdu.KeyIP Then
                        MessageBox.Show("This IP(" & Mdu.KeyIP & ") is exist. " & _
                                        "Please insert new IP and then try again.", _
                                        "Warning - " & frmMain.ProgramName, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
            Next

            For Each nudLsp_ As NumericUpDown In nudLsp
                ' Clears the highlight on each listen-port box before the write.
                nudLsp_.BackColor = Color.White
            Next

            ' SaveDetail must run before DataWrite, because DataWrite packs only what mduSelected
            ' holds at that moment.
            Call SaveDetail()

            Dim ctpDat() As Byte
            ctpDat = DataWrite()

            ' Every reply starts with a status byte: Ack goes on to the next step, No_Ack reports the
            ' failure, and any other value ends the sequence with no message.
            ctpDat = frmMain.SendCommand(mduSelected.KeyIP, frmMain.enmPID.Write, 0, CType(ctpDat.Length, UInt16), ctpDat, mduSelected, "")
            ' Nothing means the module sent no reply. A reply of zero length would throw at
            ' ctpDat(0) and end in the Catch.
            If ctpDat Is Nothing Then
                MessageBox.Show("Module cann't write data. Module isn't response.", _
                                "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmMain.ShowTssl("Module isn't response.")
                Exit Sub
            End If
            If ctpDat(0) = frmMain.enmPID.Ack Then
                ' This goes to offset 418, outside the 412-byte block, and is sent only after the
                ' block write returns Ack.
                ctpDat = GetBytes(CType(2, UInt16)) 'Set UserType
                ' ctpDat is reused for both the two-byte payload and the reply to it.
                ctpDat = frmMain.SendCommand(mduSelected.KeyIP, frmMain.enmPID.Write, 418, _
                                             CType(ctpDat.Length, UInt16), ctpDat, mduSelected, "")
                If ctpDat Is Nothing Then
                    MessageBox.Show("Module cann't Set User Type. Module isn't response.", _
                                    "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    frmMain.ShowTssl("Module isn't response.")
                    Exit Sub
                End If
                If ctpDat(0) = frmMain.enmPID.Ack Then
                    ctpDat = frmMain.SendCommand(mduSelected.KeyIP, frmMain.enmPID.SaveConfig, 0, 0, Nothing, mduSelected, "")
                    If ctpDat Is Nothing Then
                        MessageBox.Show("Module cann't save. Module isn't response.", _
                                        "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        frmMain.ShowTssl("Module isn't response.")
                        Exit Sub
                    End If

                    If ctpDat(0) = frmMain.enmPID.Ack Then
                        ' Reset module
                        frmMain.Delay(2000, True)

                        Dim bytResetRes() As Byte
                        bytResetRes = frmMain.SendCommand(mduSelected.KeyIP, frmMain.enmPID.ResetSystem, 0, 0, Nothing, mduSelected, "")
                        If bytResetRes Is Nothing Then
                            MessageBox.Show("Module cann't reset. Module isn't response.", _
                                            "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmMain.ShowTssl("Module isn't response.")
                            Exit Sub
                        End If

                        If bytResetRes(0) = frmMain.enmPID.Ack Then 'Reset module successfully
                            ' The stored key IP is updated only after the reset returns Ack; every
                            ' command before it still addresses the old KeyIP.
                            If frmMain.Data.UpdateMduKeyIP(mduSelected) = True Then
                                frmMain.ToolStripStatusLabel3.Text = clsDataCfg.Model & " is Rebootting. Please Wait ."
                                ' A ten-second wait follows the reboot notice before success is
                                ' reported.
                                frmMain.Delay(10000, True)
                                MessageBox.Show("Successfully. Write Module.", _
                                                "Write Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                frmMain.ShowTssl("Successfully. Write Module.")
                            Else
                                MessageBox.Show("Cannot Update KeyIP Module", _
                                                "Write Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        ElseIf bytResetRes(0) = frmMain.enmPID.No_Ack Then
                            MessageBox.Show("Module cann't reset.", _
                                            "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    ElseIf ctpDat(0) = frmMain.enmPID.No_Ack Then
                        MessageBox.Show("Module cann't save.", _
                                        "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf ctpDat(0) = frmMain.enmPID.No_Ack Then
                    MessageBox.Show("Can not set User Type", _
                                    "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf ctpDat(0) = frmMain.enmPID.No_Ack Then
                MessageBox.Show("Write isn't complete", _
                                "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Any exception ends here, including one from the copies in DataWrite. The user sees a
            ' generic failure box, and the details go only to the console.
            Console.WriteLine(ex.ToString)
            MessageBox.Show("Write Module Not Successful", _
                            "Write Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    Private Sub btnRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Try
            Me.Enabled = False
            Cursor = Cursors.WaitCursor
            ' RefreshDetail runs only when ReadModule returns True, so a failed read leaves the
            ' fields as they were.
            If frmMain.ReadModule(mduSelected) = True Then
                RefreshDetail()
                MessageBox.Show("Read Module Successful", _
                                "Read Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmMain.ShowTssl("Read Module Successful")
            Else
                MessageBox.Show("Read Module Not Successful", _
                                "Read Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Read Module Not Successful", _
                            "Read Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Unlike the write handlers, this handler shows the exception text on the status
            ' strip.
            frmMain.ShowTssl("Error! " & ex.ToString)
        Finally
            Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the form when it was opened with ShowDialog and returns
        ' Cancel to the caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmbOpmTyp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOpmTyp.SelectedIndexChanged
        ' Only the texts "Slave" and "Master" switch tabs; any other text leaves the current tab
        ' selected.
        Select Case cmbOpmTyp.Text
            Case "Slave"
                tbcSet.SelectedTab = tbcSet.TabPages("tbpSlv")
            Case "Master"
                tbcSet.SelectedTab = tbcSet.TabPages("tbpMst")
        End Select
    End Sub

    Private Sub cmbEnbNum_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEnbNum.SelectedIndexChanged
        ' SelectedIndex counts from zero, so index 3 gives a count of 4: controls with Order 1–4
        ' are shown and those with Order 5 and above are hidden. With no selection the index is
        ' -1, the count is 0, and every control is hidden.
        Dim ctpNumPrt As Byte = CType(cmbEnbNum.SelectedIndex + 1, Byte)

        For Each ctlLan As clsLanCtrl In LanCtrls
            With ctlLan
                If .Order > ctpNumPrt Then
                    .Visible(False)
                Else
                    .Visible(True)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Runs the same Ack-gated write, save and reset chain as btnWrite_Click. It writes six bytes
    ''' at offset 424 and has no IP check and no user type step.
    ''' </summary>
    Private Sub btnWrMac_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWrMac.Click
        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim ctrRes As MsgBoxResult = MessageBox.Show("Are you sure to write MacAddress.", _
                                        "Question - " & frmMain.ProgramName, _
                                        MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                                        MessageBoxDefaultButton.Button2)
            If ctrRes = MsgBoxResult.Cancel Then Exit Sub

            ' Set mac add
            Dim ipbMacWrit As Byte() = New Byte(6 - 1) {}
            For i As Integer = 0 To 5
                ' Each of the six text boxes gives one byte through HexToInt, for indices 0 to 5.
                ipbMacWrit(i) = HexToInt(txtMac(i).Text)
            Next

            ' Every command in this sequence is sent with the old address.
            Dim ctpOldMacAdd As String = mduSelected.MacAddress

            ' Send write command
            Dim bytWrResponse() As Byte
            bytWrResponse = frmMain.SendCommand(mduSelected.KeyIP, frmMain.enmPID.Write, 424, _
                                CType(ipbMacWrit.Length, UInt16), ipbMacWrit, _
                                mduSelected, ctpOldMacAdd)
            ' Save Module info
            If bytWrResponse Is Nothing Then
                MessageBox.Show("Module cann't write data. Module isn't response.", _
                                "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmMain.ShowTssl("Module isn't response.")

            ElseIf bytWrResponse(0) = frmMain.enmPID.Ack Then
                bytWrResponse = frmMain.SendCommand(mduSelected.KeyIP, frmMain.enmPID.SaveConfig, 0, 0, Nothing, mduSelected, ctpOldMacAdd)
                If bytWrResponse Is Nothing Then
                    MessageBox.Show("Module cann't save. Module isn't response.", _
                                    "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    frmMain.ShowTssl("Module isn't response.")
                    Exit Sub
                End If

                If bytWrResponse(0) = frmMain.enmPID.Ack Then
                    ' Reset module
                    frmMain.Delay(2000, True)

                    Dim bytResetRes() As Byte
                    bytResetRes = frmMain.SendCommand(mduSelected.KeyIP, frmMain.enmPID.ResetSystem, 0, 0, Nothing, mduSelected, ctpOldMacAdd)
                    If bytResetRes Is Nothing Then
                        MessageBox.Show("Module cann't reset. Module isn't response.", _
                                        "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        frmMain.ShowTssl("Module isn't response.")
                        Exit Sub
                    End If

                    If bytResetRes(0) = frmMain.enmPID.Ack Then 'Reset module successfully
                        ' The device takes the new address at this reset, so the module's bytes
                        ' change only now. Unlike btnWrite_Click, no key IP update follows.
                        Array.ConstrainedCopy(ipbMacWrit, 0, mduSelected.MacAddressBytArr, 0, 6)
                        frmMain.ToolStripStatusLabel3.Text = clsDataCfg.Model & " is Rebootting. Please Wait ."
                        frmMain.Delay(10000, True)
                        MessageBox.Show("Successfully. Write Module.", _
                                        "Write Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        frmMain.ShowTssl("Successfully. Write Module.")
                    ElseIf bytResetRes(0) = frmMain.enmPID.No_Ack Then
                        MessageBox.Show("Module cann't reset.", _
                                        "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                ElseIf bytWrResponse(0) = frmMain.enmPID.No_Ack Then
                    MessageBox.Show("Module cann't save.", _
                                    "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf bytWrResponse(0) = frmMain.enmPID.No_Ack Then
                MessageBox.Show("Write isn't complete", _
                                "Write module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            MessageBox.Show("Write Module Not Successful", _
                            "Write Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    Private Sub cmbDhcp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDhcp.SelectedIndexChanged
        Select Case cmbDhcp.Text
            Case "Disable"
                pnlOnDHCP.Enabled = True
                With mduSelected
                    ipdIP.Text = .IPAddress
                    ipdNet.Text = .Netmask
                    ipdDefg.Text = .DefaultGateway
                End With
            Case "Enable"
                pnlOnDHCP.Enabled = False
                ipdIP.Text = "0.0.0.0"
                ipdNet.Text = "0.0.0.0"
                ipdDefg.Text = "0.0.0.0"
        End Select
    End Sub

#End Region

End Class
