' Finds modules on the LAN over UDP port 8888, reads each module's 456-byte configuration block,
' lists the modules in a grid and sends reset and default-config commands to them. A search
' broadcasts one read request in two framings: a bare v1 payload, then a v2 frame that puts an
' 11-byte prefix (marker byte, model bytes, MAC) before the payload. It collects replies until a
' receive times out and parses each one through FillDataCfg into Data.Modules. SendCommand serves
' the read, add, reset and set-default actions, choosing the framing from the module's
' ProtocolVersion. On each call it repoints the shared clientUdpWisPTC field at the v1 or v2
' socket. mduSelected, set by ShowList and by grid clicks, is the module that the context-menu
' actions work on.
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Public Class frmMain

    Public Shared ReadOnly ProgramName As String = "RC32 Utility"
    ''' <summary>
    ''' Packet identifier written as the first payload byte of every request; reads expect Response
    ''' back, and commands expect Ack or No_Ack in byte 0 of the reply.
    ''' </summary>
    Public Enum enmPID As Byte
        Read = &H11
        Write = &H12
        Ack = &H13
        No_Ack = &H14
        Monitor = &H15
        Response = &H16
        MacAddress = &H17
        TypeConfig = &H18
        ResetSystem = &H19
        SaveConfig = &H1A
    End Enum


    ''' <summary>
    ''' Version marker compared against a search's ptcver and a module's ProtocolVersion; a match
    ''' selects the v2 framing with its 11-byte prefix, anything else the bare v1 payload.
    ''' </summary>
    Private ProtocolVersion2_0 = "2.0"

    ''' <summary>
    ''' Seconds counter for the delay progress bar; it starts at -1 so the first tmrDispDelay tick
    ''' shows 0.
    ''' </summary>
    Dim intTmrDispDelayNow As Integer = -1
    Dim InitialFileHelp As String = "RC32 Utility.pdf"

    Public Data As New clsDataCfg
    Private mduSelected As clsModule
    Dim frmAbout1 As New frmAbout

    ''' <summary>
    ''' Same port for sending and for the receive endpoint in both framings.
    ''' </summary>
    Private wisPTCPort As Integer = 8888
    ''' <summary>
    ''' Copied into bytes 1 to 4 of every v2 frame, both in StartSearcher and in SendCommand.
    ''' </summary>
    Private wisPTCModel() As Byte = {&H52, &H43, &H33, &H32}
    ''' <summary>
    ''' Read from settings once, when the form is constructed; v2 commands go to this address too,
    ''' not to the module's IP.
    ''' </summary>
    Private boardCastIP As System.Net.IPAddress = System.Net.IPAddress.Parse(My.Settings.BroadcastIP)
    ''' <summary>
    ''' Separate clients for v1 and v2 so each framing has its own socket; New gives both a 2000 ms
    ''' receive timeout.
    ''' </summary>
    Private clientUdpSearchV1 As New UdpClient
    Private clientUdpSearchV2 As New UdpClient
    ''' <summary>
    ''' Has no socket of its own; StartSearcher and SendCommand point it at clientUdpSearchV1 or
    ''' clientUdpSearchV2 before each send.
    ''' </summary>
    Private clientUdpWisPTC As UdpClient

    ''' <summary>
    ''' A "/u=code" argument starts msiexec with "/x code" and ends the process before
    ''' InitializeComponent, so the form is never built. The code is the text between the first and
    ''' second "=".
    ''' </summary>
    Public Sub New()
        Dim arg As String
        Dim args() As String
        Dim uninstallCode As String
        Dim sysPath As String
        Dim startInfo As ProcessStartInfo

        args = Environment.GetCommandLineArgs()
        For Each arg In args
            If arg.Split("="c)(0).ToLower = "/u" Then
                uninstallCode = arg.Split("="c)(1)
                sysPath = Environment.GetFolderPath(Environment.SpecialFolder.System)
                startInfo = New ProcessStartInfo(sysPath & "\msiexec.exe", "/x " & uninstallCode)
                Process.Start(startInfo)
                Me.Close()
                System.Windows.Forms.Application.Exit()
                End
            End If
        Next

        InitializeComponent()

        ' The search loop and the no-response path of SendCommand both end on this timeout, so
        ' every silent wait lasts about 2 seconds.
        clientUdpSearchV1.Client.ReceiveTimeout = 2000
        clientUdpSearchV2.Client.ReceiveTimeout = 2000
    End Sub

    ''' <summary>
    ''' Runs the v1 search and then the v2 search, each until its receive times out, so a search
    ''' takes at least about 4 seconds. The list is cleared only once, before both passes, so a
    ''' module that answers both framings from the same IP triggers the IP-conflict message in the
    ''' second pass. Afterwards it names every module whose data block failed to parse.
    ''' </summary>
    Public Sub SearchModule()
        Try
            Dim strNode As String
            Dim mdu As clsModule

            Data.Modules.Clear()
            StartSearcher()
            StartSearcher(ProtocolVersion2_0)

            strNode = ""
            For Each mdu In Data.Modules
                If mdu.isReadFinish = False Then
                    strNode = strNode & mdu.KeyIP & ", "
                End If
            Next
            If strNode <> "" Then
                strNode = strNode.Substring(0, strNode.Length - 2)
                MessageBox.Show("Data incorrect!" & vbNewLine & "Please set module : " & strNode, "Search module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show("Error! Sub SearchModule", "Search module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Broadcasts one full read request and turns every valid reply into a module. An empty ptcver
    ''' means v1. sendDataPtr is where the payload starts inside a datagram: 11 for v2, 0 for v1.
    ''' </summary>
    Private Sub StartSearcher(Optional ByVal ptcver As String = "")
        Try
            Dim sendData() As Byte
            Dim sendDataPtr As Integer
            If ptcver = ProtocolVersion2_0 Then
                clientUdpWisPTC = clientUdpSearchV2
                ' The v2 frame has 16 bytes: byte 0 marker, bytes 1-4 model, bytes 5-10 MAC, bytes
                ' 11-15 the 5-byte read request.
                ReDim sendData(15)

                'Set IV code is "U"
                sendData(0) = &H55
                'Set model name
                Array.ConstrainedCopy(wisPTCModel, 0, sendData, 1, wisPTCModel.Length)
                'Set broadcast MAC address FF:FF:FF:FF:FF:FF
                Dim macaddr() As Byte = {255, 255, 255, 255, 255, 255}
                ' An all-0xFF MAC is used so that the request is not aimed at one module.
                Array.ConstrainedCopy(macaddr, 0, sendData, 5, macaddr.Length)
                'Set content of protocol is 0x11 0x01 0x01 0x02 0xC9
                Dim dataReserv(4) As Byte
                ' Same request bytes in both framings; the reply check below expects start 0x101
                ' and size 0x2C9 to be echoed.
                dataReserv(0) = enmPID.Read
                dataReserv(1) = &H1
                dataReserv(2) = &H1
                dataReserv(3) = &H2
                dataReserv(4) = &HC9
                Array.ConstrainedCopy(dataReserv, 0, sendData, 11, dataReserv.Length)
                sendDataPtr = 11
            Else
                clientUdpWisPTC = clientUdpSearchV1
                Dim dataReserv(4) As Byte
                dataReserv(0) = enmPID.Read
                dataReserv(1) = &H1
                dataReserv(2) = &H1
                dataReserv(3) = &H2
                dataReserv(4) = &HC9
                ' v1 sends only the bare 5-byte request.
                sendData = dataReserv
                sendDataPtr = 0
            End If
            clientUdpWisPTC.Send(sendData, sendData.Length, boardCastIP.ToString, wisPTCPort)

            ' Receive overwrites ep with the sender's address, which becomes the module's key.
            Dim ep As New IPEndPoint(System.Net.IPAddress.Any, wisPTCPort)

            Dim looper As Integer = 1
            Dim dataRx() As Byte = Nothing
            Console.WriteLine("Waiting for broadcast")
            ' Only an exception leaves this loop. The normal end is the 2000 ms timeout, whose
            ' SocketException exits the sub after a console line.
            While True
                Console.WriteLine("loop = " & looper.ToString)
                looper += 1

                Try
                    dataRx = clientUdpWisPTC.Receive(ep)
                Catch ex As SocketException
                    Console.Write("{0},{1}", ex.SocketErrorCode.ToString, ex.Message)
                    Exit Sub
                Catch ex As Exception
                    MessageBox.Show("Error " & Err.Number.ToString & ": " & ex.ToString, "Error! Sub StartSearcher - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                ' Expected length is 461 (5 header bytes plus 456 data bytes) plus the prefix, so
                ' 461 for v1 and 472 for v2; wrong datagrams are logged and skipped.
                If dataRx.Length <> 461 + sendDataPtr Then
                    Console.WriteLine("Receive >> PacketLength incorrect!")
                ElseIf dataRx(0 + sendDataPtr) <> enmPID.Response Then
                    Console.WriteLine("Receive >> Packet Indentifier isn't Response.")
                ElseIf ToUInt16(dataRx, 1 + sendDataPtr) <> &H101 Then
                    Console.WriteLine("Receive >> StartAddress incorrect!")
                ElseIf ToUInt16(dataRx, 3 + sendDataPtr) <> &H2C9 Then
                    Console.WriteLine("Receive >> PacketSize incorrect!")
                Else
                    ' dataOut(456) holds 457 elements; only 456 are copied, so the last stays 0,
                    ' and FillDataCfg reads no further than index 455.
                    Dim dataOut(456) As Byte
                    Array.ConstrainedCopy(dataRx, 5 + sendDataPtr, dataOut, 0, 456)
                    ' A second answer from a listed IP is reported, and the search goes on.
                    If Data.Modules.Contains(ep.Address.ToString) Then
                        MessageBox.Show("Error of IP Conflict", "Error! Sub StartSearcher - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Continue While
                    End If
                    ' Order numbers follow arrival, 1, 2, 3…; ShowList and grid clicks look
                    ' modules up by row index + 1.
                    Dim mdu As New clsModule(Data.Modules.Count + 1, ep.Address.ToString)
                    Console.WriteLine("groupEP : IP = " & ep.Address.ToString)
                    ' The module is added before parsing. If parsing fails it stays listed with
                    ' isReadFinish False, and SearchModule reports its IP.
                    Data.Modules.Add(mdu, mdu.KeyIP)

                    If FillDataCfg(mdu, dataOut, ptcver) Then
                        mdu.isReadFinish = True
                    End If
                End If
            End While
        Catch ex As SocketException
            Console.Write(ex.SocketErrorCode.ToString)
        Catch ex As Exception
            If Err.Number = 457 Then
                MessageBox.Show("Error of IP Conflict", "Error! Sub StartSearcher - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Err.Number = 5 Then
                MessageBox.Show("Error of LAN is not connected", "Error! Sub StartSearcher - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Any other failure shows the error number together with the full exception text.
                MessageBox.Show("Error " & Err.Number.ToString & ": " & ex.ToString, "Error! Sub StartSearcher - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' ชื่อ function ระบบคืนค่า ดังนี้
    ''' Error! Message นั้น ๆ = มี error เกิดขึ้น เนื่องจาก function, Port Number มีหลาย port ไม่สามารถเช็คได้ หรือ อื่น ๆ
    ''' True = ยังไม่มีโปรแกรมไหนเปิด Port นี้ คือ สามารถใช้งาน  Port นี้ได้ 
    ''' False = มีโปรแกรมที่เปิด Port นี้ใช้งานอยู่แล้ว คือ ไม่สามารถใช้งาน Port นี้ได้
    ''' </summary>
    ''' <param name="PortNumber">ระบบจะเช็ค Port Number ที่ส่งเข้ามา ว่ามีโปรแกรมอื่นเปิด Port นี้ใช้งานอยู่หรือเปล่า</param>
    ''' <returns>String</returns>
    Private Function CheckPortOpen(ByVal PortNumber As String) As String
        ' Binds a TCP socket to the first address resolved for "localhost". The socket is closed
        ' in Finally so the check itself never keeps the port; a PortNumber that is not numeric
        ' throws from Integer.Parse, which is not caught here.
        Dim ReturnCheckPortOpen As String = ""
        Dim test As Socket = New Socket(Sockets.AddressFamily.InterNetwork, Sockets.SocketType.Stream, Sockets.ProtocolType.Tcp)
        Try
            Dim newip As System.Net.IPAddress = Dns.GetHostEntry("localhost").AddressList(0)
            Dim endpoint As IPEndPoint = New IPEndPoint(newip, Integer.Parse(PortNumber))
            test.Bind(endpoint)
            ReturnCheckPortOpen = "True"
        Catch ex As Sockets.SocketException
            ' 10048 is the Winsock address-in-use code, the only error reported as "False"; every
            ' other socket error returns its text.
            If ex.ErrorCode = 10048 Then
                ReturnCheckPortOpen = "False"
            Else
                ReturnCheckPortOpen = "Error! " & ex.ErrorCode.ToString & " : " & ex.Message
            End If
        Finally
            test.Close()
        End Try
        Return ReturnCheckPortOpen
    End Function

    ''' <summary>
    ''' Turning tmrClr off and on restarts its interval, so each new message stays for a full period
    ''' before tmrClr_Tick clears it.
    ''' </summary>
    Public Sub ShowTssl(ByVal strDisplay As String)
        tmrClr.Enabled = False
        ToolStripStatusLabel3.Text = strDisplay
        tmrClr.Enabled = True
    End Sub

    ''' <summary>
    ''' Waits without blocking the UI by pumping DoEvents until tmrDelayConnect_Tick sets Tag to
    ''' "False"; clicks and other events are handled during the wait. With bolDispOn the progress
    ''' bar counts seconds, e.g. 10000 ms gives Maximum 10.
    ''' </summary>
    Public Sub Delay(ByVal intTimeDelay_mS As Integer, Optional ByVal bolDispOn As Boolean = False)
        tmrDelayConnect.Interval = intTimeDelay_mS
        ' Tag is the flag the loop below polls; it must be "True" before the timer starts, or a
        ' leftover "False" would end the wait at once.
        tmrDelayConnect.Tag = "True"
        tmrDelayConnect.Enabled = True
        If bolDispOn Then
            tspb1.Maximum = intTimeDelay_mS / 1000
            tspb1.Value = 0
            intTmrDispDelayNow = -1
            tspb1.Visible = True
            tmrDispDelay.Enabled = True
        End If
        While tmrDelayConnect.Tag <> "False"
            System.Windows.Forms.Application.DoEvents()
        End While
        ' Runs whether or not the bar was shown, so the bar is always hidden and reset when Delay
        ' returns.
        tmrDispDelay.Enabled = False
        tspb1.Visible = False
        tspb1.Value = 0
    End Sub

    ''' <summary>
    ''' Copies the 456-byte data block into the module at fixed offsets: name 0-15, IP 16, gateway
    ''' 20, netmask 24, DHCP 28, serial settings 32-39, per-channel ports from 40 and 72, timeouts
    ''' 136-139, priorities from 140, slave IDs 148-403, enable flags from 404, MAC 424, module name
    ''' 432, version 448. Any exception returns False after a status-bar message, and fields already
    ''' filled keep their new values.
    ''' </summary>
    Public Function FillDataCfg(ByVal mduFill As clsModule, ByVal bytIn() As Byte, Optional ByVal ptcver As String = "") As Boolean
        Try
            Dim Lport As clsLanPort
            Dim Rport As clsLanPort
            Dim Piority As clsLanPort
            Dim Enable As clsLanPort
            Dim ptr As Integer
            With mduFill
                ' An empty ptcver leaves the module's ProtocolVersion as it was; AddModule's first
                ' path and ReadModule depend on this.
                If ptcver <> "" Then
                    .ProtocolVersion = ptcver
                End If

                .Name = ToStr(bytIn, 0, 16)
                Array.ConstrainedCopy(bytIn, 16, .IPAddressBytArr, 0, 4)
                Array.ConstrainedCopy(bytIn, 20, .DefaultGatewayBytArr, 0, 4)
                Array.ConstrainedCopy(bytIn, 24, .NetmaskBytArr, 0, 4)
                .EnableDHCPuint = ToUInt32(bytIn, 28)
            End With
            With mduFill.PortCfg
                .BaudRate = bytIn(32)
                .DataBit = bytIn(33)
                .Parity = bytIn(34)
                .StopBit = bytIn(35)
                .Flow = ToUInt16(bytIn, 36)
                .TypCon = ToUInt16(bytIn, 38)
            End With
            ptr = 0
            For Each Lport In mduFill.LanPorts
                With Lport
                    ' Four bytes per channel: Order 1 starts at 40, Order 3 at 48.
                    ptr = 4 * (.Order - 1) + 40

                    ' Listen port and alive time-out of each channel
                    .ListenPort = ToUInt16(bytIn, ptr)
                    .AliveTMout = ToUInt16(bytIn, ptr + 2)
                End With
            Next
            ptr = 0
            For Each Rport In mduFill.LanPorts

                With Rport
                    ' Eight bytes per channel, four for the remote IP and four for the remote
                    ' port: Order 1 starts at 72, Order 2 at 80.
                    ptr = (8 * (.Order - 1)) + 72
                    Array.ConstrainedCopy(bytIn, ptr, .RemoteIPBytArr, 0, 4)
                    .RemotePort = ToUInt32(bytIn, ptr + 4)
                End With
            Next
            With mduFill
                .ResponseTmOut = ToUInt16(bytIn, 136)
                .OperationMode = ToUInt16(bytIn, 138)
                Array.ConstrainedCopy(bytIn, 424, .MacAddressBytArr, 0, 6)
                .ModuleName = ToStr(bytIn, 432, 16)
                .ModuleVer = ToStr(bytIn, 448, 8)
            End With
            ptr = 0
            For Each Piority In mduFill.LanPorts
                With Piority

                    ' One byte per channel: Order 1 reads byte 140.
                    ptr = .Order - 1 + 140
                    .Piority = bytIn(ptr)
                End With
            Next
            For Each Enable In mduFill.LanPorts
                With Enable

                    ' One byte per channel from 404. Only 0 and 1 are accepted; any other value
                    ' shows a warning and leaves Enable unchanged without failing the parse.
                    ptr = .Order - 1 + 404
                    Select Case bytIn(ptr)
                        Case 0
                            .Enable = False
                        Case 1
                            .Enable = True
                        Case Else
                            MessageBox.Show("Warning! Property Module.LanPorts(" & .Order.ToString & ").Enable  outofrange = " & bytIn(ptr).ToString, "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Select
                End With
            Next
            ' A new 256-byte buffer, so SlaveIDs does not refer to the caller's array.
            Dim slaveIDbuffer(255) As Byte
            Array.ConstrainedCopy(bytIn, 148, slaveIDbuffer, 0, 256)
            mduFill.SlaveIDs = slaveIDbuffer

            Return True

        Catch ex As Exception
            ShowTssl("Error! Function FillDataCfg: " & ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads 456 bytes from address 0 in the module's own framing. SendCommand returns only the
    ''' data part, which is the layout FillDataCfg expects; Nothing means no valid reply.
    ''' </summary>
    Public Function ReadModule(ByVal mduRd As clsModule) As Boolean

        Dim dataRx() As Byte = SendCommand(mduRd.KeyIP, enmPID.Read, 0, 456, Nothing, mduRd)

        If dataRx Is Nothing Then
            MessageBox.Show("Module isn't response.", "Read Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Else
            Return FillDataCfg(mduRd, dataRx, mduRd.ProtocolVersion)
        End If
    End Function


    ''' <summary>
    ''' Probes an IP by hand. It first reads with a placeholder module's default ProtocolVersion,
    ''' and if that gets no valid reply it retries with "2.0". The module only enters Data.Modules
    ''' when FillDataCfg succeeds; otherwise Nothing is returned.
    ''' </summary>
    Private Function AddModule(ByVal IP As String) As clsModule
        Dim mdu As New clsModule(0, "0.0.0.0")
        Dim dataRx() As Byte = SendCommand(IP, enmPID.Read, 0, 456, Nothing, mdu)
        If (dataRx IsNot Nothing) Then
            ' A fresh module replaces the placeholder, numbered Count + 1 and keyed by IP. Here no
            ' ptcver is passed, so it keeps its constructor's version.
            mdu = New clsModule(Data.Modules.Count + 1, IP)
            If FillDataCfg(mdu, dataRx) Then
                Data.Modules.Add(mdu, mdu.KeyIP)
                Return mdu
            Else
                Return Nothing
            End If
        Else
            ' The retry uses v2 framing, which sends to the broadcast address with the
            ' placeholder's MacAddress in the frame and accepts only a reply from IP.
            mdu.ProtocolVersion = ProtocolVersion2_0
            Dim dataRx2() As Byte = SendCommand(IP, enmPID.Read, 0, 456, Nothing, mdu)

            If (dataRx2 IsNot Nothing) Then
                mdu = New clsModule(Data.Modules.Count + 1, IP)
                ' Passing "2.0" records the version so that later commands to this module use v2
                ' framing.
                If FillDataCfg(mdu, dataRx2, ProtocolVersion2_0) Then
                    Data.Modules.Add(mdu, mdu.KeyIP)
                    Return mdu
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the grid so row i shows Data(i + 1), then selects the first module. This overrides
    ''' any mduSelected set by the caller, and an empty list disables the detail panel and blanks
    ''' the labels.
    ''' </summary>
    Public Sub ShowList()
        dgvMdu.Rows.Clear()
        dgvMdu.RowCount = Data.Modules.Count

        Dim mdu As clsModule
        For Each ro As DataGridViewRow In dgvMdu.Rows
            mdu = Data(ro.Index + 1)
            ro.Cells(0).Value = mdu.Name
            ro.Cells(1).Value = mdu.MacAddress()
            ro.Cells(2).Value = mdu.KeyIP
        Next
        If Data.Modules.Count = 0 Then
            spc1.Panel1.Enabled = False
            RefreshDetail(False)
        Else
            mduSelected = Data(1)
            RefreshDetail()
            spc1.Panel1.Enabled = True
        End If
    End Sub


    Private Sub tsmiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        Me.Close()
    End Sub

    Private Sub tsbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSearch.Click
        ' Toolbar button shares the menu handler; the null arguments are never read.
        tsmiSearch_Click(Nothing, Nothing)
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Console.WriteLine(" {0} : Click." & vbNewLine, DateTime.Now.ToString("h:mm:ss.fff"))
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dgvMdu.AllowUserToAddRows = False
        Me.Text = ProgramName
        RefreshDetail(False)
    End Sub


    ''' <summary>
    ''' The header row (index -1) is ignored. Any click selects the row's module and shows it; a
    ''' right click also enables the module actions that dgvMdu_MouseClick disables for empty space.
    ''' </summary>
    Private Sub dgvMdu_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMdu.CellMouseClick
        Dim mdu As clsModule
        Console.Write("dgvMdu_CellMouseClick")

        If (e.RowIndex = -1) Then
            Exit Sub
        End If
        mdu = Data(e.RowIndex + 1)
        mduSelected = mdu
        RefreshDetail()
        If (e.Button = MouseButtons.Right) Then
            dgvMdu.Rows(e.RowIndex).Selected = True
            tsmiCfg.Enabled = True
            tsmiRd.Enabled = True
            tsmiReset.Enabled = True
            tsmiSetDef.Enabled = True
            ctmsMdu.Show(MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes a Nothing mduSelected or a failing property skip that label and
    ''' go on. Enum names are tidied for display: leading underscores are trimmed and inner ones
    ''' become spaces, so a name like "_1_5" would show as "1 5".
    ''' </summary>
    Private Sub RefreshDetail(Optional ByVal IsShowDetail As Boolean = True)
        On Error Resume Next
        If IsShowDetail Then
            With mduSelected
                lblPtcVer.Text = .ProtocolVersion
                lblName.Text = .Name
                lblMac.Text = .MacAddress
                lblIP.Text = .IPAddress
                lblNet.Text = .Netmask
                lblDefg.Text = .DefaultGateway
                lblDhcp.Text = .EnableDHCP.ToString
                lblRTO.Text = .ResponseTmOut.ToString
                lblOpM.Text = .OperationMode.ToString.Replace("_", " ")
            End With
            With mduSelected.PortCfg
                lblBaudRate.Text = .BaudRate.ToString.TrimStart("_")
                lblDataBit.Text = .DataBit.ToString.TrimStart("_").Replace("_", " ")
                lblParity.Text = .Parity.ToString
                lblStopBit.Text = .StopBit.ToString.TrimStart("_").Replace("_", " ")
                lblFlow.Text = .Flow.ToString
                lblSIf.Text = .TypCon.ToString.Replace("_", " ")
            End With
        Else
            Dim FillWord As String = "..."
            lblPtcVer.Text = FillWord
            lblName.Text = FillWord
            lblMac.Text = FillWord
            lblIP.Text = FillWord
            lblNet.Text = FillWord
            lblDefg.Text = FillWord
            lblDhcp.Text = FillWord
            lblRTO.Text = FillWord
            lblOpM.Text = FillWord
            lblBaudRate.Text = FillWord
            lblDataBit.Text = FillWord
            lblParity.Text = FillWord
            lblStopBit.Text = FillWord
            lblFlow.Text = FillWord
            lblSIf.Text = FillWord
        End If
    End Sub


    ''' <summary>
    ''' Builds the payload (byte 0 PID, bytes 1-2 address + 257, bytes 3-4 size + 257, then data),
    ''' frames it for the module's version, sends it and waits for a reply from IP. For a full read,
    ''' address 0 and size 456 are sent as 257 and 713. Returns the data bytes for Read, the whole
    ''' reply for other commands, and Nothing on any failure.
    ''' </summary>
    Public Function SendCommand(ByVal IP As String, ByVal PidMode As enmPID, ByVal address As UInt16, ByVal size As UInt16, ByVal dataIn() As Byte, ByVal m As clsModule, Optional ByVal MacAddr As String = "") As Byte()

        Try
            Dim packet() As Byte
            Select Case PidMode
                Case enmPID.Read
                    ReDim packet(4)
                    Array.ConstrainedCopy(GetBytes(CUShort(address + 257)), 0, packet, 1, 2)
                    Array.ConstrainedCopy(GetBytes(CUShort(size + 257)), 0, packet, 3, 2)
                Case enmPID.Write
                    ' Write payload is dataIn.Length + 5 bytes, with the data from index 5.
                    ReDim packet(dataIn.Length + 4)
                    Array.ConstrainedCopy(GetBytes(CUShort(address + 257)), 0, packet, 1, 2)
                    Array.ConstrainedCopy(GetBytes(CUShort(size + 257)), 0, packet, 3, 2)
                    Array.ConstrainedCopy(dataIn, 0, packet, 5, dataIn.Length)
                ' Save and reset carry fixed fields 257 and 258 and a single data byte 1 at index
                ' 5, whatever address and size were passed.
                Case enmPID.SaveConfig, enmPID.ResetSystem
                    ReDim packet(5)
                    Array.ConstrainedCopy(GetBytes(CUShort(257)), 0, packet, 1, 2)
                    Array.ConstrainedCopy(GetBytes(CUShort(258)), 0, packet, 3, 2)
                    packet(5) = 1
                Case enmPID.MacAddress
                    ReDim packet(dataIn.Length + 4)
                    Array.ConstrainedCopy(GetBytes(CUShort(257)), 0, packet, 1, 2)
                    Array.ConstrainedCopy(GetBytes(CUShort(size + 257)), 0, packet, 3, 2)
                    Array.ConstrainedCopy(dataIn, 0, packet, 5, dataIn.Length)
                ' TypeConfig copies only dataIn(0); any further bytes stay in the packet as zeros.
                Case enmPID.TypeConfig
                    ReDim packet(dataIn.Length + 4)
                    Array.ConstrainedCopy(GetBytes(CUShort(257)), 0, packet, 1, 2)
                    Array.ConstrainedCopy(GetBytes(CUShort(258)), 0, packet, 3, 2)
                    Array.ConstrainedCopy(dataIn, 0, packet, 5, 1)
                Case Else
                    MessageBox.Show("PidMode not use", "Error! Func SendPacket - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return Nothing
            End Select
            'Set packet identifier
            packet(0) = PidMode
            Dim strEndPoint As String

            Dim sendData() As Byte
            Dim sendDataPtr As Integer
            ' v2 goes to the broadcast address with the module's MAC in bytes 5-10, so the module
            ' is picked by MAC rather than by IP. A non-empty MacAddr parameter replaces the
            ' stored MAC.
            If m.ProtocolVersion = ProtocolVersion2_0 Then
                sendDataPtr = 11
                clientUdpWisPTC = clientUdpSearchV2

                strEndPoint = boardCastIP.ToString
                ReDim sendData(packet.Length + sendDataPtr - 1)

                'Set IV code is "U"
                sendData(0) = &H55
                'Set model name
                Array.ConstrainedCopy(wisPTCModel, 0, sendData, 1, wisPTCModel.Length)
                If MacAddr = "" Then
                    MacAddr = m.MacAddress
                End If
                Array.ConstrainedCopy(MacStrToByteArray(MacAddr), 0, sendData, 5, 6)
                Array.ConstrainedCopy(packet, 0, sendData, sendDataPtr, packet.Length)

            Else
                ' v1 is sent straight to the module's IP as the bare payload.
                sendDataPtr = 0
                clientUdpWisPTC = clientUdpSearchV1
                strEndPoint = IP
                sendData = packet
            End If

            clientUdpWisPTC.Send(sendData, sendData.Length, strEndPoint, wisPTCPort)

            ' Receive overwrites this endpoint with each sender. Datagrams from other addresses
            ' are dropped and the wait goes on, with the 2000 ms timeout applying to each Receive.
            Dim local As New IPEndPoint(New System.Net.IPAddress(GetBytesIP(IP)), wisPTCPort)

            Dim readPacket() As Byte = Nothing

            Try
                Do
                    readPacket = clientUdpWisPTC.Receive(local)
                    Dim ipFrom As String = local.Address.ToString

                    If ipFrom = IP Then
                        Exit Do
                    End If
                Loop
            Catch ex As Exception When Err.Number = 5
                Console.WriteLine("No response")
                Return Nothing
            Catch ex As SocketException
                MessageBox.Show("Error " & Err.Number.ToString & ": " & ex.ToString, "Error! Func SendCommand - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End Try

            Dim ReadPacketFinal() As Byte
            ' v2 replies lose their 11-byte prefix, e.g. a 472-byte datagram leaves 461 bytes.
            If m.ProtocolVersion = ProtocolVersion2_0 Then
                ReDim ReadPacketFinal(readPacket.Length - sendDataPtr - 1)

                Array.ConstrainedCopy(readPacket, sendDataPtr, ReadPacketFinal, 0, ReadPacketFinal.Length)
            Else
                ReadPacketFinal = readPacket
            End If

            Select Case PidMode
                Case enmPID.Read

                    ' A read reply must be size + 5 bytes (461 for 456), begin with Response and
                    ' echo address + 257 and size + 257; only the size data bytes after the 5-byte
                    ' header are returned.
                    If ReadPacketFinal.Length <> size + 5 Then
                        Console.WriteLine("Receive >> PacketLength incorrect!")
                        Return Nothing
                    ElseIf ReadPacketFinal(0) <> enmPID.Response Then
                        Console.WriteLine("Receive >> Packet Indentifier isn't Response.")
                        Return Nothing
                    ElseIf ToUInt16(ReadPacketFinal, 1) <> address + 257 Then
                        Console.WriteLine("Receive >> StartAddress incorrect!")
                        Return Nothing
                    ElseIf ToUInt16(ReadPacketFinal, 3) <> size + 257 Then
                        Console.WriteLine("Receive >> PacketSize incorrect!")
                        Return Nothing
                    Else
                        Dim dataOut(size - 1) As Byte
                        Array.Copy(ReadPacketFinal, 5, dataOut, 0, size)
                        Return dataOut
                    End If
                ' Command replies are returned whole; callers look at byte 0 for Ack or No_Ack.
                Case enmPID.Write, enmPID.MacAddress, enmPID.TypeConfig, enmPID.ResetSystem, enmPID.SaveConfig
                    Return ReadPacketFinal
                Case Else
                    Console.WriteLine("PidMode not use", "Error! Func SendPacket - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return Nothing
            End Select

        Catch ex As Exception
            MessageBox.Show("Error " & Err.Number.ToString & ": " & ex.ToString, "Error! Func SendCommand - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function


    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' No is the default button. Yes ends the process at once with End, without the rest of the
        ' close sequence.
        If MessageBox.Show("Do you want to exit?", "Close Program - " & ProgramName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        Else
            End
        End If
    End Sub

    Private Sub tsmiViewHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewHelp.Click
        Try
            Dim p As New Process
            ' The help file is looked for in a Help folder next to the running assembly; any
            ' failure to start it shows a single message.
            p.StartInfo.FileName = GetAppPath() & "\Help\" & InitialFileHelp
            p.Start()
        Catch ex As Exception
            MessageBox.Show("Can't open Help File.", ProgramName & " - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Public Shared Function GetAppPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    End Function


    Private Sub tsmiAddMdu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiAddMdu.Click
        tsmiAdd_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' A right click on empty grid space opens the menu with the module actions disabled, so only
    ''' the general items can be used.
    ''' </summary>
    Private Sub dgvMdu_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvMdu.MouseClick
        ' A click on a row is left to dgvMdu_CellMouseClick.
        If (e.Button = MouseButtons.Right) AndAlso dgvMdu.HitTest(e.X, e.Y).RowIndex = -1 Then
            tsmiCfg.Enabled = False
            tsmiRd.Enabled = False
            tsmiReset.Enabled = False
            tsmiSetDef.Enabled = False
            ctmsMdu.Show(MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, so the window stays unresponsive through both search timeouts.
    ''' Finally restores the cursor and panel on success or error.
    ''' </summary>
    Private Sub tsmiSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSearch.Click
        Try
            Me.pnl1.Enabled = False
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            SearchModule()
            ShowList()
            MessageBox.Show("Search module finish!", "Search module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            MessageBox.Show("Search Module Not Successful", "Search Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.pnl1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' An empty IP from the dialog means cancel; Exit Try still runs Finally. Delay(10) lets
    ''' pending UI messages run for about 10 ms before the blocking probe.
    ''' </summary>
    Private Sub tsmiAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAdd.Click
        Try
            Dim IP As String = ""
            Me.pnl1.Enabled = False
            Dim mdu As clsModule
            Dim command As String = ""
            Dim Add As New frmAddMdu
            Add.ShowDialog()
            IP = Add.IP

            If IP = "" Then
                Exit Try
            End If

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Delay(10)
            mdu = AddModule(IP)
            If Not mdu Is Nothing Then
                ' ShowList below resets mduSelected to the first module in the list.
                mduSelected = mdu

                ShowList()
                MessageBox.Show("Add Module Successful", "Add Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Add Module not Successful", "Add Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Module isn't response.")
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            MessageBox.Show("Add Module Not Successful", "Add Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.pnl1.Enabled = True
        End Try
    End Sub

    Private Sub tsmiRd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRd.Click
        Try

            Me.pnl1.Enabled = False
            ' On success ShowList repaints the grid and reselects the first module.
            If ReadModule(mduSelected) Then
                Me.ShowList()
                MessageBox.Show("Read Module Successful", "Read Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Read Module Not Successful", "Read Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            MessageBox.Show("Read Module Not Successful", "Read Module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.pnl1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sends ResetSystem to the selected module. On Ack it shows a 10-second progress wait for the
    ''' reboot. A reply whose byte 0 is neither Ack nor No_Ack shows nothing.
    ''' </summary>
    Private Sub tsmiReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiReset.Click
        Try
            Dim DataRx() As Byte
            Me.pnl1.Enabled = False
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            DataRx = SendCommand(mduSelected.KeyIP, enmPID.ResetSystem, 0, 0, Nothing, mduSelected)
            If DataRx Is Nothing Then
                MessageBox.Show("Module isn't response.", "Reset module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Module isn't response.")
            ElseIf DataRx(0) = enmPID.Ack Then
                ' Written directly rather than through ShowTssl, so tmrClr does not start clearing
                ' the label during the wait.
                ToolStripStatusLabel3.Text = clsDataCfg.Model & " is Rebootting. Please Wait ."
                Delay(10000, True)
                MessageBox.Show("Reset complete", "Reset module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Reset complete")
            ElseIf DataRx(0) = enmPID.No_Ack Then
                MessageBox.Show("Reset isn't complete", "Reset module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Module isn't accept to reset.")
            End If
        Catch ex As Exception
            ShowTssl("Error! " & ex.ToString)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.pnl1.Enabled = True
        End Try
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click
        tsmiAdd_Click(Nothing, Nothing)
    End Sub

    Private Sub tsmiSearchMdu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSearchMdu.Click
        tsmiSearch_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' After the dialog closes, ShowList refreshes the grid and selects the first module again.
    ''' </summary>
    Private Sub tsmiCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCfg.Click
        Dim cfg As New frmConfig(mduSelected)
        cfg.ShowDialog()
        ShowList()
    End Sub

    ''' <summary>
    ''' Chain of three commands, each sent only after the previous one returned Ack: TypeConfig with
    ''' byte 1, then SaveConfig, a 2-second wait, then ResetSystem and a 10-second reboot wait. The
    ''' wait cursor is set before the confirmation question, and Cancel still reaches Finally.
    ''' </summary>
    Private Sub tsmiSetDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSetDef.Click
        Try
            Dim DataRx() As Byte
            Dim DataRx1() As Byte
            Me.pnl1.Enabled = False

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If MessageBox.Show("Are you sure to set default config.", "Question - " & ProgramName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Try
            End If
            DataRx = SendCommand(mduSelected.KeyIP, enmPID.TypeConfig, 0, 0, New Byte() {1}, mduSelected)
            If DataRx Is Nothing Then
                MessageBox.Show("Module cann't set default config. Module isn't response.", "Set default config module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Module isn't response.")
            ElseIf DataRx(0) = enmPID.Ack Then

                DataRx = SendCommand(mduSelected.KeyIP, enmPID.SaveConfig, 0, 0, Nothing, mduSelected)
                If (DataRx Is Nothing) Then
                    MessageBox.Show("Module cann't save. Module isn't response.", "Set default config module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ShowTssl("Module isn't response.")
                ElseIf DataRx(0) = enmPID.Ack Then
                    Delay(2000, True)

                    DataRx1 = SendCommand(mduSelected.KeyIP, enmPID.ResetSystem, 0, 0, Nothing, mduSelected)

                    If DataRx1 Is Nothing Then
                        MessageBox.Show("Module cann't reset. Module isn't response.", "Set default config module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowTssl("Module isn't response.")
                    ElseIf DataRx1(0) = enmPID.Ack Then
                        ToolStripStatusLabel3.Text = clsDataCfg.Model & " is Rebootting. Please Wait ."
                        Delay(10000, True)
                        MessageBox.Show("Successfully. Set default config module.", "Set default config module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowTssl("Successfully. Set default config module.")
                    ElseIf DataRx1(0) = enmPID.No_Ack Then
                        MessageBox.Show("Module cann't reset.", "Set default config module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowTssl("Module isn't accept to reset.")
                    End If
                ElseIf DataRx(0) = enmPID.No_Ack Then
                    MessageBox.Show("Module cann't save.", "Set default config module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ShowTssl("Module isn't accept to save.")
                End If

            ElseIf DataRx(0) = enmPID.No_Ack Then
                MessageBox.Show("Module cann't set default config", "Set default config module - " & ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Module isn't accept to set default config.")
            End If

        Catch ex As Exception
            ShowTssl("Error! " & ex.ToString)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.pnl1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' One-shot: the tick clears the status text and stops the timer until ShowTssl restarts it.
    ''' </summary>
    Private Sub tmrClr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClr.Tick
        ToolStripStatusLabel3.Text = ""
        tmrClr.Enabled = False
    End Sub

    ''' <summary>
    ''' Ends the wait loop in Delay and stops the timer so it fires only once per Delay call.
    ''' </summary>
    Private Sub tmrDelayConnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDelayConnect.Tick
        tmrDelayConnect.Tag = "False"
        tmrDelayConnect.Enabled = False
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Status labels follow the window width, minus fixed margins.
        ToolStripStatusLabel2.Size = New Size(Me.Size.Width - 14, 22)
        ToolStripStatusLabel3.Size = New Size(Me.Size.Width - 148, 17)
    End Sub

    ''' <summary>
    ''' Advances the bar one step per tick and stops updating once the count passes the delay in
    ''' seconds, so it ends at its Maximum, e.g. 0 through 10 for 10000 ms.
    ''' </summary>
    Private Sub tmrDispDelay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDispDelay.Tick
        intTmrDispDelayNow += 1
        If intTmrDispDelayNow <= tmrDelayConnect.Interval / 1000 Then
            ToolStripStatusLabel3.Text = clsDataCfg.Model & " is Rebootting. Please Wait ."
            tspb1.Value = intTmrDispDelayNow
        End If

    End Sub
    Private Sub tsmiAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAbout.Click
        ' One About form is created with the main form and shown again on each click.
        frmAbout1.ShowDialog()
    End Sub

End Class
