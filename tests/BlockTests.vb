''' <summary>
''' The 456-byte configuration block as frmMain.FillDataCfg reads it, and the slave-ID table it turns
''' into port ranges.
''' </summary>
Public Class BlockTests
    ''' <summary>
    ''' Writes value high byte first over count bytes; 3000 with count 2 puts &amp;H0B at 136 and
    ''' &amp;HB8 at 137.
    ''' </summary>
    Private Shared Sub PutNumber(ByVal block() As Byte, ByVal index As Integer, ByVal value As Long, ByVal count As Integer)
        For i As Integer = count - 1 To 0 Step -1
            block(index + i) = CByte(value And &HFF)
            value >>= 8
        Next
    End Sub

    <Fact>
    Public Sub FillDataCfgReadsEveryFieldFromItsPlace()
        ' 456 bytes, indices 0 to 455, the full block FillDataCfg reads.
        Dim block(455) As Byte
        Text.Encoding.ASCII.GetBytes("Line A").CopyTo(block, 0)
        Dim addresses() As Byte = {10, 1, 2, 3, 10, 1, 2, 254, 255, 255, 255, 0}
        addresses.CopyTo(block, 16)
        ' The DHCP flag fills 28-31 high byte first, so only byte 31 is set; it reads back as
        ' "Enable".
        block(31) = 1
        ' Bytes 32-35 are the serial settings, 37 is the low byte of flow and 39 the low byte of
        ' connection type; the raw values become the names asserted below.
        block(32) = 2 : block(33) = 0 : block(34) = 2 : block(35) = 1 : block(37) = 2 : block(39) = 0
        For port As Integer = 0 To 7
            PutNumber(block, 40 + 4 * port, 501 + port, 2)
            PutNumber(block, 42 + 4 * port, 20 + port, 2)
            block(72 + 8 * port) = 10 : block(75 + 8 * port) = CByte(port)
            PutNumber(block, 76 + 8 * port, 8001 + port, 4)
        Next
        PutNumber(block, 136, 3000, 2)
        PutNumber(block, 138, 3, 2)
        ' Priority bytes start at 140, so 141 belongs to Order 2 and reads back as High.
        block(141) = 2
        ' Slave table from 148: IDs 5 and 7 belong to port 1, giving range 5-7, and ID 9 to port
        ' 2, giving 9-9.
        block(148 + 5) = 1 : block(148 + 7) = 1 : block(148 + 9) = 2
        block(404) = 1 : block(405) = 1
        Dim mac() As Byte = {0, &H11, &H22, &H33, &H44, &H55}
        mac.CopyTo(block, 424)
        Text.Encoding.ASCII.GetBytes("RC32").CopyTo(block, 432)
        Text.Encoding.ASCII.GetBytes("V2.1").CopyTo(block, 448)

        Dim mdu As New clsModule(1, "10.1.2.3")
        ' ProtocolVersion takes the "2.0" argument, not the "V2.1" text at 448, which goes to
        ' ModuleVer.
        UI.Run(Sub() Assert.True(Window.FillDataCfg(mdu, block, "2.0")))
        With mdu
            Assert.Equal({"2.0", "Line A", "10.1.2.3", "10.1.2.254", "255.255.255.0", "Enable", "00:11:22:33:44:55", "RC32", "V2.1"},
                         {.ProtocolVersion, .Name, .IPAddress, .DefaultGateway, .Netmask, .EnableDHCP.ToString, .MacAddress, .ModuleName, .ModuleVer})
            ' The MAC text the getter shows sets the same bytes back.
            .MacAddress = .MacAddress
            Assert.Equal("00:11:22:33:44:55", .MacAddress)
            Assert.Equal({"_19200", "_7_Bits", "Even", "_2_Bits", "Hardware", "RS_422"},
                         {.PortCfg.BaudRate.ToString, .PortCfg.DataBit.ToString, .PortCfg.Parity.ToString, .PortCfg.StopBit.ToString, .PortCfg.Flow.ToString, .PortCfg.TypCon.ToString})
            Assert.Equal(3000, .ResponseTmOut)
            Assert.Equal(clsModule.enmOperationMode.ASCII_Master, .OperationMode)
            Assert.Equal({503, 22}, {CInt(.LanPorts(3).ListenPort), CInt(.LanPorts(3).AliveTMout)})
            Assert.Equal("10.0.0.7:8008", .LanPorts(8).RemoteIP & ":" & .LanPorts(8).RemotePort)
            Assert.Equal(clsLanPort.enmPiority.High, .LanPorts(2).Piority)
            Assert.Equal({True, True, False}, {.LanPorts(1).Enable, .LanPorts(2).Enable, .LanPorts(3).Enable})
            Assert.Equal({5, 7, 9, 9}, {CInt(.LanPorts(1).StartSlaveID), CInt(.LanPorts(1).StopSlaveID), CInt(.LanPorts(2).StartSlaveID), CInt(.LanPorts(2).StopSlaveID)})
        End With
    End Sub

    <Fact>
    Public Sub SlaveIDTableBecomesOneRangePerEnabledPortAndBack()
        Dim mdu As New clsModule(1, "10.1.2.3")
        ' Port 4 stays disabled, so table entry 30 changes nothing.
        For Each order As Integer In {1, 2, 3}
            mdu.LanPorts(order).Enable = True
        Next
        Dim table(255) As Byte
        table(3) = 1 : table(9) = 1      ' the gap between is absorbed into port 1's range
        table(0) = 2 : table(255) = 2    ' entries 0 and 255 assign nothing: port 2 takes the lowest free ID
        table(20) = 3
        table(30) = 4                    ' port 4 is disabled and keeps its range
        mdu.SlaveIDs = table
        Assert.Equal({3, 9, 1, 1, 20, 20, 1, 1}, mdu.LanPorts.Cast(Of clsLanPort).Take(4).SelectMany(Function(p) {CInt(p.StartSlaveID), CInt(p.StopSlaveID)}))

        ' Rebuilding from the ranges fills 3-9 for port 1 and single entries for ports 2 and 3;
        ' entries 0, 30 and 255 come back as 0.
        Dim expected(255) As Byte
        For id As Integer = 3 To 9
            expected(id) = 1
        Next
        expected(1) = 2 : expected(20) = 3
        Assert.Equal(expected, mdu.SlaveIDs)
    End Sub
End Class
