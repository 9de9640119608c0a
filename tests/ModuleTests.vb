Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The module commands of the main window, run against the module stand-in (127.0.0.2 on protocol 1,
''' 127.0.0.3 on protocol 2.0) as a user clicks them.
''' </summary>
Public Class ModuleTests
    Const Title As String = " - RC32 Utility: "

    Public Shared Sub Search()
        ' The one OK answers the window that reports the search as finished.
        Dim seen = Answering(Sub() Window.tsmiSearch.PerformClick(), Press("OK"))
        Assert.Equal({"Search module" & Title & "Search module finish!"}, seen)
    End Sub

    Public Shared Sub ClickRow(ByVal row As Integer, ByVal button As MouseButtons)
        ' Column 0 of the given row, with a single click of the given button.
        Dim args As New DataGridViewCellMouseEventArgs(0, row, 0, 0, New MouseEventArgs(button, 1, 0, 0, 0))
        ' OnCellMouseClick is protected, so reflection calls it to make the grid raise
        ' CellMouseClick as a real click would.
        GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window.dgvMdu, {args})
    End Sub

    ''' <summary>
    ''' The grid's own MouseClick, which it raises after a cell's click.
    ''' </summary>
    Public Shared Sub RightClickGrid(ByVal x As Integer, ByVal y As Integer)
        ' Calls the window's private handler directly with coordinates relative to the grid.
        GetType(frmMain).GetMethod("dgvMdu_MouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window, {Window.dgvMdu, New MouseEventArgs(MouseButtons.Right, 1, x, y, 0)})
        ' Closes the context menu the handler opened, so it does not stay open for the next step.
        Window.ctmsMdu.Close()
    End Sub

    ''' <summary>
    ''' Right-clicks the row, as a user does to reach the module commands: the cell's click, then the
    ''' grid's at the same place. Closes the menu it opens.
    ''' </summary>
    Public Shared Sub RightClickRow(ByVal row As Integer)
        ClickRow(row, MouseButtons.Right)
        ' One pixel inside the first cell's corner puts the grid click on that row, not on a
        ' border.
        Dim cell As Drawing.Rectangle = Window.dgvMdu.GetCellDisplayRectangle(0, row, False)
        RightClickGrid(cell.X + 1, cell.Y + 1)
    End Sub

    Public Shared Function WriteName(ByVal mdu As clsModule, ByVal name As String) As Byte()
        ' Writes the 16-byte name area at offset 0, zero-padded.
        Return Window.SendCommand(mdu.KeyIP, frmMain.enmPID.Write, 0, 16, GetBytes(name, 16), mdu)
    End Function

    Public Shared Function Row(ByVal index As Integer) As String
        ' The first three cells hold the name, the MAC and the IP, joined with spaces.
        Return String.Join(" ", Window.dgvMdu.Rows(index).Cells.Cast(Of DataGridViewCell).Take(3).Select(Function(c) c.Value))
    End Function

    <Fact>
    Public Sub SearchListsBothProtocolsWithNameMacAndIP()
        UI.Run(Sub()
                   Search()
                   Assert.Equal(2, Window.dgvMdu.Rows.Count)
                   Assert.Equal("Module 2 00:0E:C6:00:00:02 127.0.0.2", Row(0))
                   Assert.Equal("Module 3 00:0E:C6:00:00:03 127.0.0.3", Row(1))
                   Assert.Equal("2.0", Window.Data(2).ProtocolVersion)
                   ' After a search the details show the first row's module.
                   Assert.Equal("127.0.0.2", Window.lblIP.Text)

                   ' 127.0.0.2 answers the protocol 2.0 search too, ahead of 127.0.0.3: the conflict is
                   ' reported and 127.0.0.3 is still listed.
                   Dim block() As Byte = Window.SendCommand("127.0.0.2", frmMain.enmPID.Read, 0, 456, Nothing, Window.Data(1))
                   Dim reply() As Byte = New Byte() {&H55, &H52, &H43, &H33, &H32, 0, &HE, &HC6, 0, 0, 2, &H16, 1, 1, 2, &HC9}.Concat(block).ToArray()
                   ' The window's private protocol 2.0 search socket is read by reflection to
                   ' learn its port.
                   Dim searcher As UdpClient = CType(GetType(frmMain).GetField("clientUdpSearchV2", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Window), UdpClient)
                   Using twin As New UdpClient(New IPEndPoint(System.Net.IPAddress.Parse("127.0.0.2"), 0))
                       twin.Send(reply, reply.Length, New IPEndPoint(System.Net.IPAddress.Loopback, CType(searcher.Client.LocalEndPoint, IPEndPoint).Port))
                   End Using
                   ' Two OKs answer the conflict error and then the finish message.
                   Dim seen = Answering(Sub() Window.tsmiSearch.PerformClick(), Press("OK"), Press("OK"))
                   Assert.Equal({"Error! Sub StartSearcher - RC32 Utility: Error of IP Conflict", "Search module" & Title & "Search module finish!"}, seen)
                   Assert.Equal(2, Window.dgvMdu.Rows.Count)
                   Assert.Equal("Module 3 00:0E:C6:00:00:03 127.0.0.3", Row(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub AddModuleListsAnAnsweringIPAndReportsASilentOne()
        UI.Run(Sub()
                   ' Starts from an empty list, so each added module's row and index are known.
                   Window.Data.Modules.Clear()
                   Window.ShowList()
                   For Each ip As String In {"127.0.0.3", "127.0.0.9"}
                       Dim seen = Answering(Sub() Window.tsmiAdd.PerformClick(),
                                            Sub(f)
                                                ' The first window is the add dialog: the IP goes in
                                                ' and OK submits it; the second window reports the
                                                ' result.
                                                CType(f, frmAddMdu).ipdAddMdu.Text = ip
                                                Press("OK")(f)
                                            End Sub, Press("OK"))
                       Assert.Equal("Add Module" & Title & If(ip = "127.0.0.3", "Add Module Successful", "Add Module not Successful"), seen(1))
                   Next
                   ' Only the module that answered is listed, and it is Data(1) because the list
                   ' started empty.
                   Assert.Equal("Module 3 00:0E:C6:00:00:03 127.0.0.3", Row(0))
                   Assert.Equal(1, Window.dgvMdu.Rows.Count)
                   Assert.Equal("2.0", Window.Data(1).ProtocolVersion)
               End Sub)
    End Sub

    <Fact>
    Public Sub AddModuleRefusesAMalformedTheBroadcastAndAListedIP()
        UI.Run(Sub()
                   Search()
                   Dim seen = Answering(Sub() Window.tsmiAdd.PerformClick(),
                                        Sub(f)
                                            Dim add As frmAddMdu = CType(f, frmAddMdu)
                                            ' A three-octet IP, an octet of 256, the broadcast
                                            ' address and a listed IP each raise a warning, and
                                            ' the dialog stays open after each one.
                                            For Each ip As String In {"127.0.0", "127.0.0.256", "255.255.255.255", "127.0.0.2"}
                                                add.ipdAddMdu.Text = ip
                                                add.btnOK.PerformClick()
                                            Next
                                            ' Cancel closes the dialog once every refusal has been
                                            ' seen.
                                            add.btnCancel.PerformClick()
                                        End Sub, Press("OK"), Press("OK"), Press("OK"), Press("OK"))
                   Assert.Equal({"Specify IP Search: ",
                                 "Warning - RC32 Utility: IP incorrect. Please try again.",
                                 "Warning - RC32 Utility: IP incorrect. Please try again.",
                                 "Warning - RC32 Utility: IP cann't use '255.255.255.255'. Please insert new IP.",
                                 "Warning - RC32 Utility: IP (127.0.0.2) is exist. Please insert new IP."}, seen)
                   ' Nothing was added to the two searched modules.
                   Assert.Equal(2, Window.Data.Modules.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickingARowShowsThatModuleAndARightClickEnablesItsCommands()
        UI.Run(Sub()
                   Search()
                   ' A left click fills the details panel with row 1's module.
                   ClickRow(1, MouseButtons.Left)
                   Assert.Equal({"2.0", "Module 3", "00:0E:C6:00:00:03", "127.0.0.3", "Disable", "1000", "RTU Slave", "115200", "RS 485"},
                                {Window.lblPtcVer.Text, Window.lblName.Text, Window.lblMac.Text, Window.lblIP.Text, Window.lblDhcp.Text,
                                 Window.lblRTO.Text, Window.lblOpM.Text, Window.lblBaudRate.Text, Window.lblSIf.Text})
                   RightClickRow(0)
                   ' A right click also switches the details, here to row 0's module.
                   Assert.Equal("127.0.0.2", Window.lblIP.Text)
                   Assert.True(Window.tsmiCfg.Enabled And Window.tsmiRd.Enabled And Window.tsmiReset.Enabled And Window.tsmiSetDef.Enabled)
                   ' A right-click below the rows offers the list commands alone.
                   RightClickGrid(5, Window.dgvMdu.Height - 5)
                   Assert.False(Window.tsmiCfg.Enabled Or Window.tsmiRd.Enabled Or Window.tsmiReset.Enabled Or Window.tsmiSetDef.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadModuleShowsAValueChangedInTheModule()
        UI.Run(Sub()
                   Search()
                   Dim mdu As clsModule = Window.Data(1)
                   ' The first byte of the reply is 19 when the name was written.
                   Assert.Equal(19, WriteName(mdu, "Renamed")(0))
                   Try
                       RightClickRow(0)
                       Dim seen = Answering(Sub() Window.tsmiRd.PerformClick(), Press("OK"))
                       Assert.Equal({"Read Module" & Title & "Read Module Successful"}, seen)
                       Assert.Equal("Renamed 00:0E:C6:00:00:02 127.0.0.2", Row(0))
                       Assert.Equal("Renamed", Window.lblName.Text)
                   Finally
                       ' Puts the searched name back even when an assertion fails.
                       WriteName(mdu, "Module 2")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetModuleWaitsOutTheRebootThenReportsIt()
        UI.Run(Sub()
                   Search()
                   RightClickRow(0)
                   Dim status As String = Nothing
                   Dim started As DateTime = DateTime.Now
                   Dim seen = Answering(Sub() Window.tsmiReset.PerformClick(),
                                        Sub(f)
                                            ' Read while the result window is still open, so it
                                            ' holds the status shown during the wait.
                                            status = Window.ToolStripStatusLabel3.Text
                                            Press("OK")(f)
                                        End Sub)
                   Assert.Equal({"Reset module" & Title & "Reset complete"}, seen)
                   Assert.Equal("RC32 is Rebootting. Please Wait .", status)
                   ' The command only reports its result after waiting out the reboot, which is
                   ' expected to take 10 to 20 seconds.
                   Assert.InRange((DateTime.Now - started).TotalSeconds, 10, 20)
               End Sub)
    End Sub

    <Fact>
    Public Sub SetDefaultConfigRestoresTheModulesDefaults()
        UI.Run(Sub()
                   Search()
                   RightClickRow(1)
                   Dim mdu As clsModule = Window.Data(2)
                   Assert.Equal(19, WriteName(mdu, "Renamed")(0))
                   ' The first OK confirms the question, the second closes the success message.
                   Dim seen = Answering(Sub() Window.tsmiSetDef.PerformClick(), Press("OK"), Press("OK"))
                   Assert.Equal({"Question" & Title & "Are you sure to set default config.",
                                 "Set default config module" & Title & "Successfully. Set default config module."}, seen)
                   Assert.True(Window.ReadModule(mdu))
                   ' The name written just before is gone and the default "Module 3" is back.
                   Assert.Equal("Module 3", mdu.Name)
               End Sub)
    End Sub
End Class
