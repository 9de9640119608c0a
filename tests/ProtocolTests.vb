Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks

''' <summary>
''' frmMain.SendCommand's packets and its checks of the replies, against a module played by the test
''' at 127.0.0.5, and the protocol 2.0 prefix against the stand-in's 127.0.0.3.
''' </summary>
Public Class ProtocolTests
    Private Shared ReadOnly FakeIP As New IPEndPoint(System.Net.IPAddress.Parse("127.0.0.5"), 8888)

    ''' <summary>
    ''' Sends one command to the fake module, which answers with reply from answerFrom (its own address
    ''' when Nothing). Returns what SendCommand returned and, in sent, the packet the module heard.
    ''' </summary>
    Private Shared Function Exchange(ByVal pid As frmMain.enmPID, ByVal address As UInt16, ByVal size As UInt16, ByVal data() As Byte,
                                     ByVal reply() As Byte, ByRef sent() As Byte, Optional ByVal answerFrom As String = Nothing) As Byte()
        Using fake As New UdpClient(FakeIP), other As New UdpClient(New IPEndPoint(System.Net.IPAddress.Parse(If(answerFrom, "127.0.0.6")), 0))
            ' The module side runs on a pool thread because UI.Run waits on the Forms thread until
            ' SendCommand has returned.
            Dim heard = Task.Run(Function()
                                     Dim from As New IPEndPoint(System.Net.IPAddress.Any, 0)
                                     ' Receive fills from with the sender's endpoint, which is
                                     ' where the reply is sent.
                                     Dim packet() As Byte = fake.Receive(from)
                                     If answerFrom Is Nothing Then fake.Send(reply, reply.Length, from) Else other.Send(reply, reply.Length, from)
                                     Return packet
                                 End Function)
            Dim result() As Byte = Nothing
            ' SendCommand runs on the Forms thread as in the program; result is set inside the
            ' lambda before Run returns.
            UI.Run(Sub() result = Window.SendCommand("127.0.0.5", pid, address, size, data, New clsModule(1, "127.0.0.5")))
            ' Result waits for the module task, so sent holds the heard packet even when the reply
            ' was refused.
            sent = heard.Result
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Tests can write byte literals such as &amp;HC9 without casts; CByte throws for a value
    ''' outside 0 to 255.
    ''' </summary>
    Private Shared Function Bytes(ByVal ParamArray values() As Integer) As Byte()
        Return values.Select(Function(v) CByte(v)).ToArray()
    End Function

    <Fact>
    Public Sub SendCommandFramesEachCommandAndReturnsItsReply()
        Dim sent() As Byte = Nothing
        ' The block counts 0 to 255 and then 0 to 199, so a reply shifted or cut by one byte no
        ' longer equals it.
        Dim block() As Byte = Enumerable.Range(0, 456).Select(Function(i) CByte(i Mod 256)).ToArray()
        ' The reply is a five-byte header followed by the block, and SendCommand must hand back
        ' only the block.
        Dim data() As Byte = Exchange(frmMain.enmPID.Read, 0, 456, Nothing, Bytes(&H16, 1, 1, 2, &HC9).Concat(block).ToArray(), sent)
        Assert.Equal(Bytes(&H11, 1, 1, 2, &HC9), sent)
        Assert.Equal(block, data)

        ' One-byte replies come back unchanged; for SaveConfig and ResetSystem, which pass no
        ' data, only the packet is checked.
        Assert.Equal(Bytes(19), Exchange(frmMain.enmPID.Write, 418, 2, Bytes(0, 2), Bytes(19), sent))
        Assert.Equal(Bytes(&H12, 2, &HA3, 1, 3, 0, 2), sent)
        Assert.Equal(Bytes(20), Exchange(frmMain.enmPID.TypeConfig, 0, 0, Bytes(1), Bytes(20), sent))
        Assert.Equal(Bytes(&H18, 1, 1, 1, 2, 1), sent)
        Exchange(frmMain.enmPID.SaveConfig, 0, 0, Nothing, Bytes(19), sent)
        Assert.Equal(Bytes(&H1A, 1, 1, 1, 2, 1), sent)
        Exchange(frmMain.enmPID.ResetSystem, 0, 0, Nothing, Bytes(19), sent)
        Assert.Equal(Bytes(&H19, 1, 1, 1, 2, 1), sent)
    End Sub

    <Fact>
    Public Sub SendCommandRefusesAReadReplyThatDoesNotMatchOrComesFromElsewhere()
        Dim sent() As Byte = Nothing
        Dim data() As Byte = Bytes(1, 2, 3, 4)
        ' A matching reply to a 4-byte read at 16 returns its data; the refusals below each alter
        ' this reply.
        Assert.Equal(data, Exchange(frmMain.enmPID.Read, 16, 4, Nothing, Bytes(&H16, 1, &H11, 1, 5).Concat(data).ToArray(), sent))
        ' A wrong identifier, start address, size, and length.
        For Each reply As Byte() In {Bytes(&H13, 1, &H11, 1, 5, 1, 2, 3, 4), Bytes(&H16, 1, &H12, 1, 5, 1, 2, 3, 4),
                                     Bytes(&H16, 1, &H11, 1, 6, 1, 2, 3, 4), Bytes(&H16, 1, &H11, 1, 5, 1, 2)}
            Assert.Null(Exchange(frmMain.enmPID.Read, 16, 4, Nothing, reply, sent))
        Next
        ' The bytes are the good reply, so only the source address differs.
        Assert.Null(Exchange(frmMain.enmPID.Read, 16, 4, Nothing, Bytes(&H16, 1, &H11, 1, 5).Concat(data).ToArray(), sent, "127.0.0.6"))
    End Sub

    <Fact>
    Public Sub Protocol2ReachesTheModuleByItsMacOnly()
        UI.Run(Sub()
                   Dim mdu As New clsModule(1, "127.0.0.3") With {.ProtocolVersion = "2.0", .MacAddressBytArr = Bytes(0, &HE, &HC6, 0, 0, 3)}
                   Assert.Equal("RC32", ToStr(Window.SendCommand("127.0.0.3", frmMain.enmPID.Read, 432, 16, Nothing, mdu), 0, 16))
                   mdu.MacAddressBytArr(5) = 9
                   Assert.Null(Window.SendCommand("127.0.0.3", frmMain.enmPID.Read, 432, 16, Nothing, mdu))
                   ' Passing the all-FF MAC makes the read succeed again, even though mdu still
                   ' holds the changed byte.
                   Assert.Equal("RC32", ToStr(Window.SendCommand("127.0.0.3", frmMain.enmPID.Read, 432, 16, Nothing, mdu, "FF:FF:FF:FF:FF:FF"), 0, 16))
               End Sub)
    End Sub
End Class
