''' <summary>
''' Console example: AlraVikExample [--channel Foreground|Background|DataLink|AdHoc] [--host IP]
''' [--port N] command... Sends each command on the channel and prints what comes back.
''' </summary>
Module Program

    Function Main(ByVal args() As String) As Integer
        Dim channel As OBVODEXCmdBuf.ChannelType = OBVODEXCmdBuf.ChannelType.Foreground
        Dim host As String = "127.0.0.1"
        Dim port As Integer = -1
        Dim commands As New List(Of String)
        Dim i As Integer = 0
        While i < args.Length
            Select Case args(i)
                Case "--channel"
                    i += 1
                    channel = CType([Enum].Parse(GetType(OBVODEXCmdBuf.ChannelType), args(i), True), OBVODEXCmdBuf.ChannelType)
                Case "--host"
                    i += 1
                    host = args(i)
                Case "--port"
                    i += 1
                    port = CInt(args(i))
                Case Else
                    commands.Add(args(i))
            End Select
            i += 1
        End While

        ' The channel fixes the default port: 3246 for Foreground and Background, 3247 for
        ' DataLink, 4000 for AdHoc.
        Dim buf As New OBVODEXCmdBuf(channel, host)
        If port >= 0 Then buf.Port = port
        AddHandler buf.LostCommunications, Sub(msg) Console.WriteLine("LostCommunications: " & msg)
        AddHandler buf.BGPacketAvailable, Sub() Console.WriteLine("Background packet: " & OBVODEXCmdBuf.BinaryToHex(buf.GetBGPacket))

        buf.Connect()
        If Not buf.IsConnected Then Return 1
        Console.WriteLine("Connected to {0}:{1} on the {2} channel", host, buf.Port, channel)

        For Each command As String In commands
            Console.WriteLine("Sending: " & command)
            buf.SendCommand(command)
            If channel = OBVODEXCmdBuf.ChannelType.Background Then
                ' Background packets are printed by the BGPacketAvailable handler.
                Thread.Sleep(500)
            Else
                Try
                    Console.WriteLine("Response: " & buf.GetResponse(2000))
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End If
        Next

        buf.Disconnect()
        ' Lets the pending receive see the shutdown before the process ends.
        Thread.Sleep(200)
        Return 0
    End Function

End Module
