''' <summary>
''' The configuration dialog as the program opens it (right-click a row, Configuration), against the
''' module stand-in, and the rules under it: DataWrite's layout, SaveDetail against RefreshDetail,
''' and the list's order after an IP change.
''' </summary>
Public Class ConfigTests
    Const Title As String = " - RC32 Utility: "

    ''' <summary>
    ''' Opens the dialog for a row, hands it to dialog, then closes it; answers go to the windows that
    ''' open meanwhile. Returns "title: text" of every window met, the dialog first.
    ''' </summary>
    Private Shared Function Configure(ByVal row As Integer, ByVal dialog As Action(Of frmConfig), ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        ModuleTests.RightClickRow(row)
        Dim first As Action(Of Form) = Sub(f)
                                           dialog(CType(f, frmConfig))
                                           CType(f, frmConfig).btnCancel.PerformClick()
                                       End Sub
        Return Answering(Sub() Window.tsmiCfg.PerformClick(), {first}.Concat(answers).ToArray())
    End Function

    ''' <summary>
    ''' Reads 456 bytes from offset 0 of the module's memory straight over SendCommand, past the
    ''' dialog and the list, so a test sees what the module stored rather than what a form shows;
    ''' the Write test reads the name at bytes 0–15 and the IP at 16–19 from this block.
    ''' </summary>
    Private Shared Function Block(ByVal mdu As clsModule) As Byte()
        Return Window.SendCommand(mdu.KeyIP, frmMain.enmPID.Read, 0, 456, Nothing, mdu)
    End Function

    ''' <summary>
    ''' Puts the module back at its defaults (a protocol 2.0 one addressed by the broadcast MAC, since
    ''' its own MAC changes back too).
    ''' </summary>
    Private Shared Sub RestoreDefaults(ByVal mdu As clsModule)
        ' Both commands go to the broadcast MAC because a test may have changed the module's own
        ' MAC; each reply must start with 19, so a restore that fails shows up as a failure
        ' instead of leaking changed values into later tests.
        Assert.Equal(19, Window.SendCommand(mdu.KeyIP, frmMain.enmPID.TypeConfig, 0, 0, {1}, mdu, "FF:FF:FF:FF:FF:FF")(0))
        Assert.Equal(19, Window.SendCommand(mdu.KeyIP, frmMain.enmPID.ResetSystem, 0, 0, Nothing, mdu, "FF:FF:FF:FF:FF:FF")(0))
    End Sub

    Private Shared Function CallPrivate(ByVal target As Object, ByVal name As String) As Object
        ' Reaches private, parameterless instance methods of frmConfig such as DataWrite,
        ' SaveDetail and RefreshDetail; GetMethod gives Nothing for a name it cannot find, so a
        ' renamed method surfaces here as a NullReferenceException.
        Return target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, Nothing)
    End Function

    ''' <summary>
    ''' Every field the block carries, as one line of text.
    ''' </summary>
    Private Shared Function Describe(ByVal mdu As clsModule) As String
        ' Each port becomes one comma-joined group and the groups follow the module-wide fields,
        ' so two modules give equal lines only when every listed field matches; a field that
        ' DataWrite drops or shifts shows as a text difference.
        With mdu
            Dim ports = .LanPorts.Cast(Of clsLanPort).Select(Function(p) String.Join(",", p.Enable, p.ListenPort, p.AliveTMout, p.RemoteIP, p.RemotePort, p.Piority, p.StartSlaveID, p.StopSlaveID))
            Return String.Join(" ", .Name, .IPAddress, .DefaultGateway, .Netmask, .EnableDHCP, .PortCfg.BaudRate, .PortCfg.DataBit, .PortCfg.Parity,
                               .PortCfg.StopBit, .PortCfg.Flow, .PortCfg.TypCon, .ResponseTmOut, .OperationMode, String.Join(" ", ports))
        End With
    End Function

    <Fact>
    Public Sub ConfigurationOpensWithEveryTabFilledFromTheModule()
        UI.Run(Sub()
                   ModuleTests.Search()
                   Dim fields As String() = Nothing, rows As Boolean() = Nothing
                   Dim seen = Configure(1, Sub(cfg)
                                               ' The Mode tab must be shown before Visible is read,
                                               ' because a WinForms control on a hidden tab page
                                               ' reports Visible as False whatever the port count
                                               ' says.
                                               cfg.tbcCfg.SelectedTab = cfg.tbpMode
                                               ' With the port count at "2", port 2's listen-port
                                               ' box shows and port 3's does not, which rows checks
                                               ' below.
                                               rows = {cfg.nudLsp2.Visible, cfg.nudLsp3.Visible}
                                               ' The fields span every tab, and the MAC is sampled
                                               ' only by its first and last octet boxes.
                                               fields = {cfg.txtName.Text, cfg.cmbDhcp.Text, cfg.ipdIP.Text, cfg.ipdNet.Text, cfg.ipdDefg.Text,
                                                         cfg.cmbBaudRate.Text, cfg.cmbDataBit.Text, cfg.cmbParity.Text, cfg.cmbStopBit.Text, cfg.cmbFlow.Text, cfg.cmbSIf.Text,
                                                         cfg.cmbOpmTyp.Text, cfg.cmbOpmPoc.Text, cfg.nudRTO.Value.ToString, cfg.cmbEnbNum.Text,
                                                         cfg.nudLsp2.Value.ToString, cfg.nudATO2.Value.ToString, cfg.cmbPio2.Text, cfg.ipdRIP2.Text, cfg.nudRPort2.Value.ToString,
                                                         cfg.nudStSlv2.Value.ToString, cfg.nudSpSlv2.Value.ToString,
                                                         cfg.lblMduName.Text, cfg.lblMduVer.Text, String.Join(":", cfg.txtMac1.Text, cfg.txtMac6.Text), cfg.txtMac1.ReadOnly.ToString}
                                           End Sub)
                   ' Nothing is written or read, so the dialog is the only window that opens.
                   Assert.Equal({"Set Config" & Title}, seen)
                   Assert.Equal({"Module 3", "Disable", "127.0.0.3", "255.0.0.0", "127.0.0.1", "115200", "8 Bit", "None", "1 Bit", "None", "RS-485",
                                 "Slave", "RTU", "1000", "2", "503", "60", "Low", "127.0.0.1", "502", "2", "2", "RC32", "V2.0", "00:03", "True"}, fields)
                   Assert.Equal({True, False}, rows)
               End Sub)
    End Sub

    <Fact>
    Public Sub DhcpOperationTypeAndPortCountSwitchTheDialog()
        UI.Run(Sub()
                   ModuleTests.Search()
                   Configure(0, Sub(cfg)
                                    ' Index 1 disables the address panel and blanks the IP and
                                    ' gateway to 0.0.0.0.
                                    cfg.cmbDhcp.SelectedIndex = 1
                                    Assert.Equal({"False", "0.0.0.0", "0.0.0.0"}, {cfg.pnlOnDHCP.Enabled.ToString, cfg.ipdIP.Text, cfg.ipdDefg.Text})
                                    ' Going back to index 0 must bring back the module's own
                                    ' addresses, not leave the zeroed ones in place.
                                    cfg.cmbDhcp.SelectedIndex = 0
                                    Assert.Equal({"True", "127.0.0.2", "127.0.0.1"}, {cfg.pnlOnDHCP.Enabled.ToString, cfg.ipdIP.Text, cfg.ipdDefg.Text})
                                    cfg.tbcCfg.SelectedTab = cfg.tbpMode
                                    ' Operation type index 0 turns the inner tab control to the
                                    ' master page; index 1 turns it to the slave page.
                                    cfg.cmbOpmTyp.SelectedIndex = 0
                                    Assert.Same(cfg.tbpMst, cfg.tbcSet.SelectedTab)
                                    ' Port-count index i shows i + 1 ports: index 4 shows row 5
                                    ' but not row 6, as "2" showed row 2 but not row 3 in the
                                    ' first test.
                                    cfg.cmbEnbNum.SelectedIndex = 4
                                    Assert.Equal({True, False}, {cfg.ipdRIP5.Visible, cfg.ipdRIP6.Visible})
                                    cfg.cmbOpmTyp.SelectedIndex = 1
                                    Assert.Same(cfg.tbpSlv, cfg.tbcSet.SelectedTab)
                                    ' The port count carries over to the slave page, where the
                                    ' listen-port rows follow the same limit.
                                    Assert.Equal({True, False}, {cfg.nudLsp5.Visible, cfg.nudLsp6.Visible})
                                End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteStoresTheValuesAndTheListFollowsTheNewIPInTheModulesOwnRow()
        UI.Run(Sub()
                   ModuleTests.Search()
                   ' Data is indexed from 1 while grid rows count from 0, so Data(1) is the module
                   ' in row 0 at 127.0.0.2.
                   Dim mdu As clsModule = Window.Data(1)
                   Dim readBack As String() = Nothing
                   Try
                       Dim seen = Configure(0, Sub(cfg)
                                                   cfg.txtName.Text = "Written"
                                                   cfg.ipdIP.Text = "127.0.0.12"
                                                   cfg.cmbBaudRate.SelectedIndex = 2
                                                   cfg.ipdRIP1.Text = "127.0.0.7"
                                                   cfg.nudRPort1.Value = 8080
                                                   ' Write first asks for confirmation and then reports
                                                   ' its result; the OK answers handle both windows.
                                                   cfg.btnWrite.PerformClick()
                                                   ' The name box is emptied before Read, so readBack
                                                   ' can only hold "Written" if the value came back
                                                   ' from the module.
                                                   cfg.txtName.Text = ""
                                                   cfg.btnRead.PerformClick()
                                                   readBack = {cfg.txtName.Text, cfg.ipdIP.Text, cfg.cmbBaudRate.Text, cfg.ipdRIP1.Text, cfg.nudRPort1.Value.ToString}
                                               End Sub, Press("OK"), Press("OK"), Press("OK"))
                       Assert.Equal({"Set Config" & Title, "Question" & Title & "Are you sure to write Module.", "Write Module" & Title & "Successfully. Write Module.",
                                     "Read Module" & Title & "Read Module Successful"}, seen)
                       Assert.Equal({"Written", "127.0.0.12", "19200", "127.0.0.7", "8080"}, readBack)
                       Dim memory() As Byte = Block(mdu)
                       Assert.Equal("Written", ToStr(memory, 0, 16))
                       ' The IP takes bytes 16–19, one octet per byte.
                       Assert.Equal({127, 0, 0, 12}, memory.Skip(16).Take(4).Select(Function(b) CInt(b)))
                       ' The baud rate is stored as the combo index: index 2, shown as "19200", is
                       ' the byte 2 at offset 32.
                       Assert.Equal(2, memory(32))
                       Assert.Equal({127, 0, 0, 7}, memory.Skip(72).Take(4).Select(Function(b) CInt(b)))
                       ' Port 1's remote port is four bytes from offset 76, high byte first: 8080
                       ' is 0, 0, 31, 144.
                       Assert.Equal(8080UI, ToUInt32(memory, 76))
                       Assert.Equal("Written 00:0E:C6:00:00:02 127.0.0.12", ModuleTests.Row(0))
                       ' After the IP change the same clsModule object is still first, so the list
                       ' keeps its order while its key follows the new IP.
                       Assert.Same(mdu, Window.Data(1))

                       ModuleTests.RightClickRow(0)
                       Assert.Equal({"Read Module" & Title & "Read Module Successful"}, Answering(Sub() Window.tsmiRd.PerformClick(), Press("OK")))
                       ' LanPorts counts from 1, and the baud-rate value prints as its enum name
                       ' "_19200".
                       Assert.Equal({"Written", "_19200", "127.0.0.7", "8080"}, {mdu.Name, mdu.PortCfg.BaudRate.ToString, mdu.LanPorts(1).RemoteIP, mdu.LanPorts(1).RemotePort.ToString})
                   Finally
                       ' Runs even when an assertion fails, so the changed name, IP and port
                       ' settings do not reach the next test.
                       RestoreDefaults(mdu)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteRefusesTheIPOfAnotherListedModuleAndSendsNothing()
        UI.Run(Sub()
                   ModuleTests.Search()
                   Dim seen = Configure(0, Sub(cfg)
                                               cfg.txtName.Text = "Refused"
                                               cfg.ipdIP.Text = "127.0.0.3"
                                               cfg.btnWrite.PerformClick()
                                           End Sub, Press("OK"), Press("OK"))
                   Assert.Equal({"Set Config" & Title, "Question" & Title & "Are you sure to write Module.",
                                 "Warning" & Title & "This IP(127.0.0.3) is exist. Please insert new IP and then try again."}, seen)
                   ' Row 0's module still holds "Module 2", which shows the refusal came before
                   ' anything was sent.
                   Assert.Equal("Module 2", ToStr(Block(Window.Data(1)), 0, 16))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadInTheDialogRefreshesTheFieldsFromTheModule()
        UI.Run(Sub()
                   ModuleTests.Search()
                   Dim mdu As clsModule = Window.Data(2)
                   Dim name As String = Nothing
                   Try
                       Dim seen = Configure(1, Sub(cfg)
                                                   ' Renames the module behind the open dialog, so only
                                                   ' its Read button can bring the new name into
                                                   ' txtName.
                                                   ModuleTests.WriteName(mdu, "Renamed")
                                                   cfg.btnRead.PerformClick()
                                                   name = cfg.txtName.Text
                                               End Sub, Press("OK"))
                       Assert.Equal({"Set Config" & Title, "Read Module" & Title & "Read Module Successful"}, seen)
                       Assert.Equal("Renamed", name)
                   Finally
                       ModuleTests.WriteName(mdu, "Module 3")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteMacWithInitialCnfOnGivesTheModuleItsNewMac()
        Dim cnf As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Initial.cnf")
        ' With Inner set to ON in Initial.cnf next to the program, the About tab shows the MAC
        ' write button and lets the MAC boxes be edited.
        IO.File.WriteAllText(cnf, "<ZALDEDOR><Common><Inner>ON</Inner></Common></ZALDEDOR>")
        Try
            UI.Run(Sub()
                       ModuleTests.Search()
                       Dim mdu As clsModule = Window.Data(2)
                       Try
                           Dim seen = Configure(1, Sub(cfg)
                                                       ' The About tab must be shown for Visible to report
                                                       ' the button's real state.
                                                       cfg.tbcCfg.SelectedTab = cfg.tbpAbout
                                                       Assert.True(cfg.btnWrMac.Visible And Not cfg.txtMac6.ReadOnly)
                                                       ' Only the last octet changes, so a fresh search
                                                       ' must list the module as 00:0E:C6:00:00:33.
                                                       cfg.txtMac6.Text = "33"
                                                       cfg.btnWrMac.PerformClick()
                                                   End Sub, Press("OK"), Press("OK"))
                           Assert.Equal({"Set Config" & Title, "Question" & Title & "Are you sure to write MacAddress.", "Write Module" & Title & "Successfully. Write Module."}, seen)
                           ModuleTests.Search()
                           Assert.Equal("00:0E:C6:00:00:33", Window.Data(2).MacAddress)

                           ' A listed module that no longer answers keeps the MAC it had.
                           Dim gone As New clsModule(1, "127.0.0.9")
                           ' The block comes from a module that answers, so the dialog has real
                           ' values for a module at an address where nothing replies.
                           Assert.True(Window.FillDataCfg(gone, Block(Window.Data(1))))
                           Window.Data.Modules.Clear()
                           Window.Data.Modules.Add(gone, gone.KeyIP)
                           ' With only this module listed, row 0 opens the dialog on it.
                           Window.ShowList()
                           seen = Configure(0, Sub(cfg)
                                                   cfg.tbcCfg.SelectedTab = cfg.tbpAbout
                                                   cfg.txtMac6.Text = "44"
                                                   cfg.btnWrMac.PerformClick()
                                               End Sub, Press("OK"), Press("OK"))
                           ' The third window, after the dialog and the question, is the failure
                           ' report.
                           Assert.Equal("Write module" & Title & "Module cann't write data. Module isn't response.", seen(2))
                           Assert.Equal("00:0E:C6:00:00:02", gone.MacAddress)
                       Finally
                           ' Data(2) now answers to the new MAC, and RestoreDefaults reaches it
                           ' through the broadcast MAC anyway.
                           RestoreDefaults(mdu)
                       End Try
                   End Sub)
        Finally
            ' Deleting the file keeps the MAC editing off for every other test.
            IO.File.Delete(cnf)
        End Try
    End Sub

    <Fact>
    Public Sub DataWriteLaysOutWhatFillDataCfgReads()
        UI.Run(Sub()
                   Dim mdu As New clsModule(1, "127.0.0.2")
                   Assert.True(Window.ReadModule(mdu))
                   mdu.Name = "Round trip"
                   ' Every field is moved off its read value, so a field that DataWrite leaves out
                   ' cannot match by chance when read back.
                   mdu.NetmaskBytArr = {255, 255, 0, 0}
                   mdu.EnableDHCP = clsModule.enmDHCP.Enable
                   mdu.PortCfg.Parity = clsPortCfg.enmParity.Odd
                   mdu.PortCfg.Flow = clsPortCfg.enmFlow.XonXoff
                   mdu.ResponseTmOut = 4321
                   mdu.OperationMode = clsModule.enmOperationMode.ASCII_Master
                   With mdu.LanPorts(8)
                       .Enable = True
                       .ListenPort = 1234
                       .AliveTMout = 99
                       .RemoteIP = "10.20.30.40"
                       ' 65535 is the largest value a port can take, which checks that all of its
                       ' bits survive the round trip.
                       .RemotePort = 65535
                       .Piority = clsLanPort.enmPiority.Medium
                       .StartSlaveID = 100
                       .StopSlaveID = 200
                   End With
                   For Each order As Integer In {3, 4, 5, 6, 7}
                       mdu.LanPorts(order).Enable = True
                       ' Port n gets slave range 10n to 10n + 5, for example 30–35 for port 3, so
                       ' two ports swapped in the layout give different text.
                       mdu.LanPorts(order).StartSlaveID = CByte(10 * order)
                       mdu.LanPorts(order).StopSlaveID = CByte(10 * order + 5)
                   Next
                   Dim data() As Byte = CType(CallPrivate(New frmConfig(mdu), "DataWrite"), Byte())
                   ' DataWrite produces 412 bytes, while Block reads 456.
                   Assert.Equal(412, data.Length)
                   Try
                       ' The buffer is written at offset 0; the module is then read into a new
                       ' object so the comparison uses only stored data.
                       Assert.Equal(19, Window.SendCommand("127.0.0.2", frmMain.enmPID.Write, 0, 412, data, mdu)(0))
                       Dim back As New clsModule(1, "127.0.0.2")
                       Assert.True(Window.ReadModule(back))
                       Assert.Equal(Describe(mdu), Describe(back))
                   Finally
                       RestoreDefaults(mdu)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveDetailAndRefreshDetailAgreeForEveryCombo()
        UI.Run(Sub()
                   Dim mdu As New clsModule(1, "127.0.0.2")
                   Assert.True(Window.ReadModule(mdu))
                   Dim cfg As New frmConfig(mdu)
                   ' Fills every combo from the module first, so each SaveDetail starts from valid
                   ' selections.
                   CallPrivate(cfg, "RefreshDetail")
                   For Each combo As ComboBox In {cfg.cmbDhcp, cfg.cmbOpmTyp, cfg.cmbOpmPoc, cfg.cmbBaudRate, cfg.cmbDataBit, cfg.cmbParity,
                                                  cfg.cmbStopBit, cfg.cmbFlow, cfg.cmbSIf, cfg.cmbPio1, cfg.cmbEnbNum}
                       For index As Integer = 0 To combo.Items.Count - 1
                           ' For each index: select it, save it into the module, move the box to
                           ' another index (1 after 0, else 0), then refresh; with baud rate index
                           ' 2 that is save 2, show 0, refresh back to 2.
                           combo.SelectedIndex = index
                           CallPrivate(cfg, "SaveDetail")
                           combo.SelectedIndex = If(index = 0, 1, 0)
                           CallPrivate(cfg, "RefreshDetail")
                           ' The combo's name is part of both strings, so a failure message says
                           ' which combo and index broke.
                           Assert.Equal(combo.Name & " " & index, combo.Name & " " & combo.SelectedIndex)
                       Next
                   Next
               End Sub)
    End Sub

    Private Shared Function ThreeModules() As clsDataCfg
        Dim data As New clsDataCfg
        For order As Integer = 1 To 3
            ' The orders run 1–3 and each IP matches its key, so a test can change one IP and
            ' watch only that module re-key.
            Dim mdu As New clsModule(CByte(order), "10.0.0." & order) With {.IPAddress = "10.0.0." & order}
            data.Modules.Add(mdu, mdu.KeyIP)
        Next
        Return data
    End Function

    <Fact>
    Public Sub UpdateMduKeyIPKeepsEachModuleInPlaceAndRefusesAnIPThatIsTaken()
        ' Changing the first, middle and last module checks that re-keying keeps the position of
        ' each one.
        For Each changed As Integer In {1, 2, 3}
            Dim data As clsDataCfg = ThreeModules()
            data(changed).IPAddress = "10.0.1.9"
            Assert.True(data.UpdateMduKeyIP(data(changed)))
            Dim expected = Enumerable.Range(1, 3).Select(Function(o) If(o = changed, "10.0.1.9", "10.0.0." & o))
            Assert.Equal(expected, data.Modules.Cast(Of clsModule).Select(Function(m) m.KeyIP))
            Assert.Equal({1, 2, 3}, data.Modules.Cast(Of clsModule).Select(Function(m) CInt(m.Order)))
            ' Looking up the new key returns the very same object that sits at that position.
            Assert.Same(data.Modules("10.0.1.9"), data(changed))
        Next

        UI.Run(Sub()
                   Dim data As clsDataCfg = ThreeModules()
                   data(1).IPAddress = "10.0.0.2"
                   Dim updated As Boolean = True
                   ' Runs inside Answering because the refusal opens a window.
                   Answering(Sub() updated = data.UpdateMduKeyIP(data(1)))
                   Assert.False(updated)
                   ' A refused update leaves every key and the order as they were.
                   Assert.Equal({"10.0.0.1", "10.0.0.2", "10.0.0.3"}, data.Modules.Cast(Of clsModule).Select(Function(m) m.KeyIP))
               End Sub)
    End Sub
End Class
