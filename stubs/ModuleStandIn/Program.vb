' Stand-in for RC32 Modbus gateway modules, a device these machines lack. It runs several modules
' at once, each with its own loopback IP, protocol (1 or 2.0), MAC and 456-byte memory, and answers
' the utility's packets on UDP port 8888 from that memory.
'
' Usage: ModuleStandIn.exe IP:protocol [IP:protocol ...]   e.g. 127.0.0.2:1 127.0.0.3:2.0
' Broadcasts are heard on 127.0.0.1:8888; each module answers from a socket bound to the IP held in
' its memory (bytes 16-19), so a written IP, like a written MAC, takes effect at ResetSystem.
Imports System.Net
Imports System.Net.Sockets

Module Program
    Const Port As Integer = 8888
    Const MemorySize As Integer = 456
    Const Ack As Byte = &H13
    Const No_Ack As Byte = &H14
    ' "U" then the model "RC32": the start of every protocol 2.0 packet, before the MAC.
    ReadOnly Prefix() As Byte = {&H55, &H52, &H43, &H33, &H32}

    Class StandInModule
        Public Protocol As String
        Public Defaults() As Byte
        Public Memory() As Byte
        Public Socket As UdpClient
        ' The MAC in effect: read from memory (bytes 424-429) at start and at ResetSystem, like the IP.
        Public Mac() As Byte
    End Class

    Dim modules As New List(Of StandInModule)

    Sub Main(ByVal args() As String)
        Dim listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, Port))
        For Each arg As String In args
            Dim parts() As String = arg.Split(":"c)
            Dim m As New StandInModule With {.Protocol = parts(1), .Defaults = DefaultMemory(IPAddress.Parse(parts(0)).GetAddressBytes(), parts(1))}
            m.Memory = CType(m.Defaults.Clone(), Byte())
            m.Mac = m.Memory.Skip(424).Take(6).ToArray()
            m.Socket = New UdpClient(New IPEndPoint(IPAddress.Parse(parts(0)), Port))
            modules.Add(m)
            Console.WriteLine("module {0} protocol {1}", parts(0), m.Protocol)
        Next

        Do
            Dim ready As New List(Of Socket) From {listener.Client}
            ready.AddRange(modules.Select(Function(m) m.Socket.Client))
            Socket.Select(ready, Nothing, Nothing, -1)
            For Each s As Socket In ready
                Dim sender As New IPEndPoint(IPAddress.Any, 0)
                If s Is listener.Client Then
                    Dim packet() As Byte = listener.Receive(sender)
                    For Each m As StandInModule In modules.ToArray()
                        Handle(m, packet, sender)
                    Next
                Else
                    Dim m As StandInModule = modules.FirstOrDefault(Function(x) x.Socket.Client Is s)
                    If m IsNot Nothing Then Handle(m, m.Socket.Receive(sender), sender)
                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' The memory a module starts with and returns to at TypeConfig 1, laid out as the utility's
    ''' FillDataCfg reads it, with values its setters accept.
    ''' </summary>
    Function DefaultMemory(ByVal ip() As Byte, ByVal protocol As String) As Byte()
        Dim mem(MemorySize - 1) As Byte
        Text.Encoding.ASCII.GetBytes("Module " & ip(3)).CopyTo(mem, 0)
        ip.CopyTo(mem, 16)
        mem(20) = 127 : mem(23) = 1                    ' gateway 127.0.0.1
        mem(24) = 255                                  ' netmask 255.0.0.0
        mem(32) = 5 : mem(33) = 1 : mem(39) = 1        ' 115200, 8 bits, no parity, 1 stop, RS-485
        For port As Integer = 0 To 7
            PutNumber(mem, 40 + 4 * port, 502 + port, 2)  ' listen port
            PutNumber(mem, 42 + 4 * port, 60, 2)          ' alive timeout
            mem(72 + 8 * port) = 127 : mem(75 + 8 * port) = 1
            PutNumber(mem, 76 + 8 * port, 502, 4)         ' remote 127.0.0.1:502
        Next
        PutNumber(mem, 136, 1000, 2)                   ' response timeout
        mem(148 + 1) = 1 : mem(148 + 2) = 2            ' slave ID 1 on port 1, 2 on port 2
        mem(404) = 1 : mem(405) = 1                    ' ports 1 and 2 enabled
        mem(424) = &H0 : mem(425) = &HE : mem(426) = &HC6 : mem(429) = ip(3)
        Text.Encoding.ASCII.GetBytes("RC32").CopyTo(mem, 432)
        Text.Encoding.ASCII.GetBytes("V" & protocol).CopyTo(mem, 448)
        Return mem
    End Function

    Sub PutNumber(ByVal mem() As Byte, ByVal index As Integer, ByVal value As Long, ByVal count As Integer)
        For i As Integer = count - 1 To 0 Step -1
            mem(index + i) = CByte(value And &HFF)
            value >>= 8
        Next
    End Sub

    ''' <summary>
    ''' A protocol 1 module takes bare packets; a protocol 2.0 module takes packets with the prefix and
    ''' its own MAC or FF:FF:FF:FF:FF:FF, and answers with the prefix and its MAC.
    ''' </summary>
    Sub Handle(ByVal m As StandInModule, ByVal packet() As Byte, ByVal sender As IPEndPoint)
        Dim prefixed As Boolean = packet.Length >= 16 AndAlso packet.Take(5).SequenceEqual(Prefix)
        Dim request() As Byte = packet
        Dim head() As Byte = {}
        If m.Protocol = "2.0" Then
            If Not prefixed Then Return
            Dim mac() As Byte = packet.Skip(5).Take(6).ToArray()
            If Not (mac.SequenceEqual(m.Mac) OrElse mac.All(Function(b) b = 255)) Then Return
            request = packet.Skip(11).ToArray()
            head = Prefix.Concat(m.Mac).ToArray()
        ElseIf prefixed OrElse packet.Length < 5 Then
            Return
        End If

        Dim reply() As Byte = head.Concat(Answer(m, request)).ToArray()
        m.Socket.Send(reply, reply.Length, sender)
        Console.WriteLine("{0} from {1}: PID {2:X2}, {3} bytes answered with {4} bytes", m.Socket.Client.LocalEndPoint, sender, request(0), packet.Length, reply.Length)
        If request(0) = &H19 Then Rebind(m)
    End Sub

    ''' <summary>
    ''' The answer to a bare request: PID, start address + 257 and size + 257 (both high byte first),
    ''' then data.
    ''' </summary>
    Function Answer(ByVal m As StandInModule, ByVal request() As Byte) As Byte()
        Dim address As Integer = request(1) * 256 + request(2) - 257
        Dim size As Integer = request(3) * 256 + request(4) - 257
        Dim inRange As Boolean = address >= 0 AndAlso size >= 0 AndAlso address + size <= MemorySize
        Select Case request(0)
            Case &H11 ' Read
                If Not inRange Then Return {No_Ack}
                Return New Byte() {&H16}.Concat(request.Skip(1).Take(4)).Concat(m.Memory.Skip(address).Take(size)).ToArray()
            Case &H12 ' Write
                If Not inRange OrElse request.Length < 5 + size Then Return {No_Ack}
                Array.Copy(request, 5, m.Memory, address, size)
                Return {Ack}
            Case &H18 ' TypeConfig: 1 restores the defaults
                If request.Length < 6 OrElse request(5) <> 1 Then Return {No_Ack}
                m.Memory = CType(m.Defaults.Clone(), Byte())
                Return {Ack}
            Case &H19, &H1A ' ResetSystem, SaveConfig
                Return {Ack}
            Case Else
                Return {No_Ack}
        End Select
    End Function

    ''' <summary>
    ''' After a reset the module answers from the IP and with the MAC now in its memory.
    ''' </summary>
    Sub Rebind(ByVal m As StandInModule)
        m.Mac = m.Memory.Skip(424).Take(6).ToArray()
        Dim ip As New IPAddress(m.Memory.Skip(16).Take(4).ToArray())
        If ip.Equals(CType(m.Socket.Client.LocalEndPoint, IPEndPoint).Address) Then Return
        Try
            Dim fresh As New UdpClient(New IPEndPoint(ip, Port))
            m.Socket.Close()
            m.Socket = fresh
            Console.WriteLine("module now at {0}", ip)
        Catch ex As SocketException
            Console.WriteLine("module keeps its address; {0} can't be bound: {1}", ip, ex.Message)
        End Try
    End Sub
End Module
