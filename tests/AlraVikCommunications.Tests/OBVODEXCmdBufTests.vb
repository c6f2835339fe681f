''' <summary>
''' Runs the library against the sensor stand-in (stubs/SensorStub) on free loopback ports, and
''' against a bare listener where the bytes on the wire are checked.
''' </summary>
Public Class StandInSensor
    Implements IDisposable

    Public ReadOnly Server As New SensorServer(0, 0, 0)

    ''' <summary>
    ''' Foreground and Background both fall through to the command port, so only DataLink and AdHoc
    ''' get ports of their own on the server.
    ''' </summary>
    Public Function Port(ByVal channel As OBVODEXCmdBuf.ChannelType) As Integer
        Select Case channel
            Case OBVODEXCmdBuf.ChannelType.DataLink
                Return Server.DataLinkPort
            Case OBVODEXCmdBuf.ChannelType.AdHoc
                Return Server.AdHocPort
            Case Else
                Return Server.CommandPort
        End Select
    End Function

    ''' <summary>
    ''' xUnit creates this fixture once for the test class and disposes it after the last test, so
    ''' the one server is shared by every test below.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub
End Class

Public Class OBVODEXCmdBufTests
    Implements IClassFixture(Of StandInSensor)

    ''' <summary>
    ''' Every blocking wait and the peer's read timeout use this many milliseconds, so a missing
    ''' reply fails the test instead of hanging it.
    ''' </summary>
    Private Const Wait As Integer = 5000
    Private ReadOnly sensor As StandInSensor

    Public Sub New(ByVal sensor As StandInSensor)
        Me.sensor = sensor
    End Sub

    ''' <summary>
    ''' The connection is asserted here so that a failed connect stops the test at once, before any
    ''' command is sent.
    ''' </summary>
    Private Function Connected(ByVal channel As OBVODEXCmdBuf.ChannelType) As OBVODEXCmdBuf
        Dim buf As New OBVODEXCmdBuf(channel, "127.0.0.1", sensor.Port(channel))
        buf.Connect()
        Assert.True(buf.IsConnected)
        Return buf
    End Function

    ''' <summary>Connects a channel to a bare listener, runs send and returns the bytes that arrive.</summary>
    Private Shared Function Wire(ByVal channel As OBVODEXCmdBuf.ChannelType, ByVal count As Integer, ByVal send As Action(Of OBVODEXCmdBuf)) As Byte()
        ' Port 0 lets the system pick a free port, which is then read back from LocalEndpoint for
        ' the client.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Try
            Dim buf As New OBVODEXCmdBuf(channel, "127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
            buf.Connect()
            ' AcceptTcpClient blocks until the client's Connect reaches the listener; the peer is
            ' the server end, from which the client's bytes are read.
            Using peer As TcpClient = listener.AcceptTcpClient()
                peer.ReceiveTimeout = Wait
                ' The send action runs only after the accept, so its bytes go to this peer.
                send(buf)
                Dim bytes(count - 1) As Byte
                Dim read As Integer = 0
                ' The loop stops at count bytes or at the end of the stream (a read of 0); a stall
                ' hits the read timeout and throws.
                While read < count
                    Dim n As Integer = peer.GetStream().Read(bytes, read, count - read)
                    If n = 0 Then Exit While
                    read += n
                End While
                buf.Disconnect()
                ' The array is trimmed to what arrived; in the Dispose test, read stays 0, so
                ' ReDim to -1 leaves an empty array.
                ReDim Preserve bytes(read - 1)
                Return bytes
            End Using
        Finally
            ' Stopping in Finally frees the port even when the accept, the send or a read throws.
            listener.Stop()
        End Try
    End Function

    <Fact>
    Public Sub Connect_RaisesOnConnect_AndDisconnectEndsTheConnection()
        Dim buf As New OBVODEXCmdBuf(OBVODEXCmdBuf.ChannelType.Foreground, "127.0.0.1", sensor.Server.CommandPort)
        Dim raised As New ManualResetEvent(False)
        AddHandler buf.OnConnect, Sub() raised.Set()

        buf.Connect()

        Assert.True(raised.WaitOne(Wait))
        Assert.True(buf.IsConnected)
        buf.Disconnect()
        Assert.False(buf.IsConnected)
    End Sub

    <Fact>
    Public Sub Connect_WhileConnected_KeepsTheConnection_AndConnectsAgainAfterDisconnect()
        Dim buf As OBVODEXCmdBuf = Connected(OBVODEXCmdBuf.ChannelType.Foreground)
        ' A second Connect on a live connection must leave it usable, as the reply that follows
        ' shows.
        buf.Connect()
        buf.SendCommand("GET X")
        Assert.Equal("GET X !", buf.GetResponse(Wait))

        buf.Disconnect()
        buf.Connect()
        Assert.True(buf.IsConnected)
        buf.SendCommand("GET Y")
        Assert.Equal("GET Y !", buf.GetResponse(Wait))
        buf.Disconnect()
    End Sub

    <Fact>
    Public Sub Dispose_EndsTheConnection()
        ' The peer reads the end of the stream, not a timeout.
        Assert.Empty(Wire(OBVODEXCmdBuf.ChannelType.Foreground, 1, Sub(buf) buf.Dispose()))
    End Sub

    <Fact>
    Public Sub SendCommand_Ascii_PutsHashTextCrLfOnTheWire()
        ' Eight bytes are '#', the five characters of "GET X", then CR and LF.
        Dim bytes() As Byte = Wire(OBVODEXCmdBuf.ChannelType.Foreground, 8, Sub(buf) buf.SendCommand("GET X"))
        Assert.Equal("#GET X" & vbCrLf, Encoding.ASCII.GetString(bytes))
    End Sub

    <Fact>
    Public Sub SendCommand_Ascii_ReplyIsAnnouncedAndReturnedOnce()
        Dim buf As OBVODEXCmdBuf = Connected(OBVODEXCmdBuf.ChannelType.Foreground)
        Dim available As New ManualResetEvent(False)
        AddHandler buf.ResponseAvailable, Sub() available.Set()
        ' With nothing queued, GetResponse without a timeout returns an empty string instead of
        ' waiting.
        Assert.Equal(String.Empty, buf.GetResponse())

        buf.SendCommand("GET X")

        Assert.True(available.WaitOne(Wait))
        Assert.Equal("GET X !", buf.GetResponse(Wait))
        ' The reply was already taken once, so a second read waits 200 ms and throws the timeout
        ' message.
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() buf.GetResponse(200))
        Assert.Equal("CmdBuf: Timeout exceeded", ex.Message)

        buf.SendCommand("")
        Assert.Equal("?", buf.GetResponse(Wait))
        buf.Disconnect()
    End Sub

    <Theory>
    <InlineData(OBVODEXCmdBuf.ChannelType.DataLink)>
    <InlineData(OBVODEXCmdBuf.ChannelType.AdHoc)>
    Public Sub LineChannels_SplitOnCrLf_AndTrimTheReply(ByVal channel As OBVODEXCmdBuf.ChannelType)
        Dim buf As OBVODEXCmdBuf = Connected(channel)
        ' Two signals are needed because the CR and the LF each close a response.
        Dim lines As New CountdownEvent(2)
        AddHandler buf.ResponseAvailable, Sub() lines.Signal()

        buf.SendCommand("abc")

        ' The reply "abc" CR LF closes one response on CR and another on LF.
        Assert.True(lines.Wait(Wait))
        Assert.Equal("abc", buf.GetResponse())
        buf.Disconnect()
    End Sub

    <Fact>
    Public Sub Background_SendsAFrame_AndHandsTheEchoedPacketOutOnce()
        ' Seven bytes: AA 00 04, the three bytes given in hex, then 0D.
        Dim bytes() As Byte = Wire(OBVODEXCmdBuf.ChannelType.Background, 7, Sub(b) b.SendCommand("23 0A FF"))
        Assert.Equal("AA-00-04-23-0A-FF-0D", BitConverter.ToString(bytes))

        Dim buf As OBVODEXCmdBuf = Connected(OBVODEXCmdBuf.ChannelType.Background)
        Dim packet As String = String.Empty
        ' Each raised event appends what GetBGPacket returns, so a packet that arrives in pieces
        ' is still put back together.
        AddHandler buf.BGPacketAvailable, Sub() packet &= buf.GetBGPacket
        buf.SendCommand("23 0A FF")

        Dim deadline As DateTime = DateTime.Now.AddMilliseconds(Wait)
        ' The loop polls until all seven characters have arrived or the deadline passes.
        While packet.Length < 7 AndAlso DateTime.Now < deadline
            Thread.Sleep(10)
        End While
        Assert.Equal("AA 00 04 23 0A FF 0D", OBVODEXCmdBuf.BinaryToHex(packet))
        ' A second GetBGPacket returns empty, showing that the packet is handed out only once.
        Assert.Equal(String.Empty, buf.GetBGPacket)
        buf.Disconnect()
    End Sub

    Private Shared Sub WriteFiveAnd300(ByVal buf As OBVODEXCmdBuf)
        buf.WriteStartCmd()
        buf.WriteUINT8(5)
        buf.WriteString(" ")
        buf.WriteUINT16(300)
        buf.WriteEndCmd()
    End Sub

    <Fact>
    Public Sub TypedWrites_SendOneCommand()
        ' Seven bytes are "#5 300" and a single CR; typed writes end with CR alone, whereas
        ' SendCommand ends with CR LF.
        Dim bytes() As Byte = Wire(OBVODEXCmdBuf.ChannelType.Foreground, 7, AddressOf WriteFiveAnd300)
        Assert.Equal("#5 300" & vbCr, Encoding.ASCII.GetString(bytes))
    End Sub

    <Fact>
    Public Sub TypedReads_ConsumeEachValueInTurn()
        Dim buf As OBVODEXCmdBuf = Connected(OBVODEXCmdBuf.ChannelType.Foreground)
        Dim available As New ManualResetEvent(False)
        AddHandler buf.ResponseAvailable, Sub() available.Set()

        WriteFiveAnd300(buf)

        Assert.True(available.WaitOne(Wait))
        ' Each typed read consumes its value from the reply: first 5, then 300 from the same
        ' response.
        Assert.Equal(5, buf.ReadUINT8())
        Assert.Equal(300, buf.ReadUINT16())
        buf.Disconnect()
    End Sub

    <Fact>
    Public Sub Conversions()
        Dim buf As New OBVODEXCmdBuf(OBVODEXCmdBuf.ChannelType.Foreground)
        ' BinUINT16 and BinUINT32 put the high byte first, so &H1234 becomes 12 34.
        Assert.Equal("12 34", OBVODEXCmdBuf.BinaryToHex(OBVODEXCmdBuf.BinUINT16(&H1234)))
        Assert.Equal("12 34 56 78", OBVODEXCmdBuf.BinaryToHex(OBVODEXCmdBuf.BinUINT32(&H12345678)))
        ' BinaryToInt also reads the high byte first: 1 × 256 + 2 = 258.
        Assert.Equal(258, OBVODEXCmdBuf.BinaryToInt(Chr(1) & Chr(2)))

        Dim sb As New StringBuilder(Chr(0) & Chr(5) & "x")
        ' PullValue removes two characters for UINT16, here 0 and 5, giving 0 × 256 + 5 = 5 and
        ' leaving "x" in the builder.
        Assert.Equal(5, OBVODEXCmdBuf.PullValue(sb, OBVODEXCmdBuf.ByteSize.UINT16))
        Assert.Equal("x", sb.ToString())

        Assert.Equal("41 0D AA", OBVODEXCmdBuf.BinaryToHex(OBVODEXCmdBuf.HexToBinary("41 0D AA")))
        Assert.Equal("41 42", buf.HexString("AB"))
        Assert.Equal("000A", buf.HexUINT16(10))
        ' HexUINT32 writes the low 16-bit half first: &H12345678 gives 5678, then 1234.
        Assert.Equal("56781234", buf.HexUINT32(&H12345678))
    End Sub

    <Fact>
    Public Sub Connect_ToAPortWithNoListener_RaisesLostCommunicationsAndReturns()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        ' The port is taken and released again, so that nothing is listening on it when the client
        ' connects.
        listener.Stop()
        Dim buf As New OBVODEXCmdBuf(OBVODEXCmdBuf.ChannelType.Foreground, "127.0.0.1", port)
        Dim message As String = Nothing
        AddHandler buf.LostCommunications, Sub(msg) message = msg

        ' Connect runs on a task so that a hang shows up as a failed Wait instead of blocking the
        ' test run.
        Dim connect As Tasks.Task = Tasks.Task.Run(AddressOf buf.Connect)

        Assert.True(connect.Wait(Wait))
        Assert.StartsWith("ConnectCallback->", message)
        Assert.False(buf.IsConnected)
    End Sub
End Class
