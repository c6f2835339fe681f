Imports System.IO

''' <summary>
''' This class contains the methods to communicate with a OBVODEX sensor.  It is based on a request response model and an asynchronous messaging construct.
''' </summary>
''' <remarks></remarks>
Public Class OBVODEXCmdBuf
    Implements IDisposable

#Region "Constuctors"

    Private Sub New()
    End Sub

    ''' <summary>
    ''' This constructor uses default values and will set up the channel for communications based on the channel type.
    ''' </summary>
    ''' <param name="Channel"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Channel As ChannelType)
        Me.New()

        ' Each channel fixes its transfer mode, port and end characters. Background keeps the
        ' field default end characters ? and !. A value outside the enum leaves every field
        ' default: ASCII, Foreground, port 3246, ? and !.
        Select Case Channel
            Case ChannelType.Foreground
                TransferMode = TransferModes.ASCII
                Port = 3246
                Me.EndLineChars = New Char() {"?"c, "!"c}
                pChannelType = Channel
            Case ChannelType.Background
                TransferMode = TransferModes.Binary
                Port = 3246
                pChannelType = Channel
            Case ChannelType.DataLink
                TransferMode = TransferModes.ASCII
                Me.EndLineChars = New Char() {Chr(10), Chr(13)}
                Port = 3247
                pChannelType = Channel
            Case ChannelType.AdHoc
                TransferMode = TransferModes.ASCII
                Me.EndLineChars = New Char() {Chr(10), Chr(13)}
                Port = 4000
                pChannelType = Channel
        End Select

    End Sub


    ''' <summary>
    ''' Same as above with the ability to change the IP address of the sensor
    ''' </summary>
    ''' <param name="Channel"></param>
    ''' <param name="RemoteIP"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Channel As ChannelType, ByVal RemoteIP As String)
        ' Chaining applies the channel defaults first, so RemoteIP, RemotePort and
        ' EndLineChars in the longer overloads override them.
        Me.New(Channel)
        IPAddress = RemoteIP
    End Sub

    Public Sub New(ByVal Channel As ChannelType, ByVal RemoteIP As String, ByVal RemotePort As Integer)
        Me.New(Channel, RemoteIP)
        ' Replaces the channel's default port, e.g. 3247 for DataLink.
        Me.Port = RemotePort
    End Sub

    ''' <summary>
    '''     Most complex overload of new constructor
    ''' </summary>
    ''' <param name="Channel">The channel type</param>
    ''' <param name="RemoteIP">The ip address of the device you are trying to connect to</param>
    ''' <param name="RemotePort">The remote port of the device you are trying to connect to</param>
    ''' <param name="EndLineChars">A character array of EndLineChars</param>
    ''' <remarks>
    ''' Change History
    ''' 2009-02-12 built as an overload to new for end line characters
    ''' </remarks>
    Public Sub New(ByVal Channel As ChannelType, ByVal RemoteIP As String, ByVal RemotePort As Integer, ByVal EndLineChars() As Char)
        Me.New(Channel, RemoteIP, RemotePort)
        ' Only the Foreground, DataLink and AdHoc channels use these characters when splitting
        ' responses in ReceiveCallback.
        Me.EndLineChars = EndLineChars
    End Sub

#End Region 'Constructors  

#Region "OBVODEX Properties"

    Private pTransferMode As TransferModes = TransferModes.ASCII ' varible to hold the current transfer mode
    Private pTransferState As TransferStates = TransferStates.Background
    Private pOutBufferSize As Integer = 1024
    Private pOutBuffer As New System.Text.StringBuilder

    'properties for use in class
    Private pChannelType As ChannelType = ChannelType.Foreground
    Private pPort As Integer = 3246

    Private pIPAddress As String = "127.0.0.1"
    Private pIsConnected As Boolean = False ' this variable is not yet really used well

    ' for start response character
    Private pCharsStartResponse() As Char  ' this is what is expected to be received starting.

    ' for end response character
    Private pCharsEndResponse() As Char = New Char() {"?"c, "!"c}  ' this is what is expected to be received ending. currently only 1 sent last

    ' property to view complete response
    Private pResponseString As String = String.Empty

    ' property to view complete Background Packet
    Private pBackgroundString As String = String.Empty

    ' background packet stringbuilder
    Private pBackgroundSB As New System.Text.StringBuilder

    ''' <summary>
    ''' Only the constructor sets this, so an instance keeps one transfer mode for its lifetime.
    ''' Any value outside the three modes falls back to ASCII.
    ''' </summary>
    Private Property TransferMode() As TransferModes
        Get
            Return pTransferMode
        End Get
        Set(ByVal Value As TransferModes)
            If Value = TransferModes.Binary Then
                pTransferMode = TransferModes.Binary
            ElseIf Value = TransferModes.Hexidecimal Then
                pTransferMode = TransferModes.Hexidecimal
            ElseIf Value = TransferModes.ASCII Then
                pTransferMode = TransferModes.ASCII
            Else
                pTransferMode = TransferModes.ASCII
            End If
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return pPort
        End Get
        Set(ByVal Value As Integer)
            pPort = Value
        End Set
    End Property

    Public Property TransferState() As TransferStates
        Get
            Return pTransferState
        End Get
        Set(ByVal Value As TransferStates)
            pTransferState = Value
        End Set
    End Property

    ''' <summary>
    ''' The array is stored, not copied, so later changes the caller makes to it change how
    ''' responses are split.
    ''' </summary>
    Public Property EndLineChars() As Char()
        Get
            Return pCharsEndResponse
        End Get
        Set(ByVal Value As Char())
            pCharsEndResponse = Value
        End Set
    End Property

#End Region 'OBVODEX Properties    

#Region "Methods"

    Public Event OnConnect()
    ''' <summary>
    ''' The message is the failing method's name, then "-&gt;", then the full exception text.
    ''' Every raise of this event in the class is followed by Disconnect.
    ''' </summary>
    Public Event LostCommunications(ByVal msg As String)

    ''' <summary>
    ''' This function will return the entire response if it is ready.  Otherwise it will return empty
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' Change History
    ''' 2009-02-12 changed to remove junk at end of the response
    ''' </remarks>
    Public Function GetResponse() As String
        Dim tmp As String
        ' Trims CR and LF from both ends and clears the stored text, so each response can be
        ' fetched once. If nothing has arrived, this returns an empty string at once. The lock
        ' keeps ReceiveCallback from appending between the copy and the clear.
        SyncLock Me
            tmp = Me.pResponseString.Trim(vbCrLf.ToCharArray)
            Me.pResponseString = String.Empty
        End SyncLock
        ' The state returns to Background even when nothing was read.
        Me.pTransferState = TransferStates.Background
        Return tmp
    End Function

    ''' <summary>
    ''' Get response with the ability to set a time out in milliseconds
    ''' </summary>
    ''' <param name="timeout">timeout in milliseconds</param>
    ''' <returns>Response or empty if nothing</returns>
    ''' <remarks>
    ''' Change History
    ''' 2009-02-12 changed to remove junk at end of the response
    ''' </remarks>
    Public Function GetResponse(ByVal timeout As Integer) As String
        Dim startTime As DateTime = System.DateTime.Now
        Dim tmp As String = String.Empty

        ' Polls without sleeping for up to timeout milliseconds. A timeout of zero or less
        ' never enters the loop and always throws.
        While System.DateTime.Now.Subtract(startTime).TotalMilliseconds < timeout
            If Me.pResponseString <> String.Empty Then
                SyncLock Me
                    tmp = Me.pResponseString
                    tmp = tmp.Trim(vbCrLf.ToCharArray)
                    Me.pResponseString = String.Empty
                End SyncLock
                Me.pTransferState = TransferStates.Background
                Exit While
            End If
        End While

        ' A response made only of CR and LF trims to empty. It has still been consumed, but it
        ' is reported as a timeout.
        If tmp = String.Empty Then
            Throw New System.Exception("CmdBuf: Timeout exceeded")
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' This background interface is current not set up.  The algorythm is not complete and may or may not work.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GetBGPacket() As String
        Get
            Dim returnPacket As String
            Try
                returnPacket = pBackgroundSB.ToString
                ' Remove returns the same builder, so the instance is kept. Each packet is
                ' handed out once and the buffer starts empty again.
                pBackgroundSB = pBackgroundSB.Remove(0, pBackgroundSB.Length)

                Return returnPacket

            Catch ex As Exception

            End Try
        End Get
    End Property

#Region "IDisposable Support"
    ''' <summary>
    ''' Dispose method. Shuts down and closes the socket and releases the reference to it.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' A later Disconnect does nothing because client is Nothing.
        Me.Disconnect()
        If client IsNot Nothing Then client.Close()
        client = Nothing
    End Sub


#End Region ' IDisposable Support

#Region "Netcomm code"

#Region "NETCOMM Properties"

    Private client As System.Net.Sockets.Socket

    Public Property IPAddress() As String
        Get
            Return pIPAddress
        End Get
        Set(ByVal Value As String)
            pIPAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether a connection to the sensor has been made.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property IsConnected() As Boolean
        Get
            Return pIsConnected
        End Get
    End Property
#End Region ' netcomm properties


#Region "Send Binary Commands"

    Private Sub SendBinaryHex(ByVal HexVal As String) ' can accept only one hex character
        ' will accept string value of hex
        ' value will automatically be converted to a character
        Send(Me.client, Chr(Val("&H" & HexVal)))
    End Sub

#End Region 'Internal Supporting Subs

#Region "NetComm Specific Functions"

    ''' <summary>
    ''' Opens the connection to the sensor and starts receiving.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Connect()
        Try
            ' Establish the remote endpoint for the socket.
            Dim ipHostInfo As System.Net.IPAddress
            Dim ipEndPoint As System.Net.IPEndPoint

            ' Create a TCP/IP socket. A connected instance keeps its socket and its receive.
            If (Me.IsConnected = False) Then client = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)

            ' pIPAddress must be an IP address literal, since IPAddress.Parse does no name
            ' lookup and the socket is IPv4. A host name throws here, and the Catch below
            ' raises LostCommunications and disconnects.
            ipHostInfo = System.Net.IPAddress.Parse(pIPAddress)
            ' Port and IPAddress are read at this point, so changing them after Connect has no
            ' effect until the next Connect.
            ipEndPoint = New System.Net.IPEndPoint(ipHostInfo, Me.Port)

            If (Me.IsConnected = False) Then
                connectDone.Reset()
                client.BeginConnect(ipEndPoint, New AsyncCallback(AddressOf ConnectCallback), client)
                ' Blocks the caller until ConnectCallback signals connectDone.
                connectDone.WaitOne()
                pIsConnected = client.Connected
                If client.Connected Then Receive(client)
            End If

        Catch ex As Exception
            RaiseEvent LostCommunications("Connect->" & ex.ToString)
            Me.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Sends a command to the sensor using the current transfer mode.
    ''' </summary>
    ''' <param name="cmdString">A DCOM string of the command to send with spaces between words</param>
    ''' <remarks></remarks>
    Public Sub SendCommand(ByVal cmdString As String)
        Dim cmdStringPost As String
        Dim ControlChars() As Char = New Char() {"#"c, "*"c, " "c}
        Dim ErrorChars() As Char = New Char() {Chr(13), Chr(13), Chr(10), " "c, "0"c}
        Dim rangeSplit() As String
        Try
            sendDone.Reset()

            Select Case Me.pTransferMode
                Case TransferModes.Binary ' binary transfer mode
                    ' In binary mode each space-separated token is read as one hex byte, so
                    ' "23 0A" becomes the two characters 0x23 and 0x0A.
                    rangeSplit = cmdString.Split(" "c)
                    For i As Integer = 0 To UBound(rangeSplit)
                        cmdStringPost &= HexToBinary(rangeSplit(i))
                    Next
                    ' The frame starts with 0xAA, then a length field, then the payload, and
                    ' ends with 0x0D. The length counts the payload plus one for that closing
                    ' byte, so a 2-byte payload carries 3.
                    cmdStringPost = Chr(Val("&HAA")) & BinUINT16(cmdStringPost.Length + 1) & cmdStringPost & Chr(Val("&HD"))
                    Send(client, cmdStringPost)

                Case TransferModes.Hexidecimal
                    cmdString = cmdString.Trim()
                    cmdString = cmdString.TrimEnd(vbCr)
                    ' Hex mode sends the tokens joined without spaces: "01 A2" goes out as
                    ' "*01A2" followed by CR LF.
                    rangeSplit = cmdString.Split(" "c)
                    For i As Integer = 0 To UBound(rangeSplit)
                        cmdStringPost &= rangeSplit(i)
                    Next
                    cmdStringPost = "*" & cmdStringPost & vbCrLf
                    Send(client, cmdStringPost)

                Case TransferModes.ASCII
                    cmdString = cmdString.Trim()
                    cmdString = cmdString.TrimEnd(vbCr)
                    If (cmdString.IndexOf("#") = 0) Or (cmdString.IndexOf("*")) Then
                    End If
                    ' ASCII commands go out as "#", the text, then CR LF. Trim has already
                    ' removed any CR or LF the caller added, so the line ending is never
                    ' doubled.
                    cmdStringPost = "#" & cmdString & vbCrLf
                    Send(client, cmdStringPost)

            End Select

            ' The state switches to WaitResponse once the send has been started. GetResponse
            ' switches it back to Background.
            pTransferState = TransferStates.WaitResponse

            sendDone.WaitOne()

        Catch ex As Exception
            ' Exceptions whose Source is "LanroRix" are swallowed without raising
            ' LostCommunications or disconnecting. Any other exception ends the connection.
            If (ex.Source <> "LanroRix") Then
                RaiseEvent LostCommunications("SendCommand->" & ex.ToString)
                Me.Disconnect()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Shuts down the connection to the sensor.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Disconnect()
        Try
            ' When client is Nothing, as before Connect or after Dispose, this line throws and
            ' the Catch hides it, so Disconnect does nothing. pIsConnected is cleared only
            ' while the socket still reports Connected. Shutdown stops both directions but
            ' does not close the socket.
            If (client.Connected = True) Then
                Me.pIsConnected = False
                client.Shutdown(Net.Sockets.SocketShutdown.Both) 'disconnect
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region 'NetComm Specific Functions

#Region "SocketState"

    ''' <summary>
    ''' One StateObject is created per Receive call and reused by every BeginReceive after it,
    ''' which is how sb carries unfinished text from one read to the next. The VB declaration
    ''' buffer(BufferSize) gives 1025 elements, while reads request BufferSize = 1024 bytes.
    ''' </summary>
    Private Class StateObject
        Public workSocket As System.Net.Sockets.Socket = Nothing
        Public Const BufferSize As Integer = 1024
        Public buffer(BufferSize) As Byte
        Public sb As New System.Text.StringBuilder ' responses are always strings so no reason to make this an byte array
    End Class 'StateObject

#End Region 'SocketState

#Region ".NET Client Socket Methods Region"

    ' ManualResetEvent instances signal completion.
    Private connectDone As New System.Threading.ManualResetEvent(False)
    Private sendDone As New System.Threading.ManualResetEvent(False)
    Private receiveDone As New System.Threading.ManualResetEvent(False)

    ' Response from the remote device
    Public Event ResponseAvailable()
    ''' <summary>
    ''' ResponseAvailable and BGPacketAvailable are raised from ReceiveCallback, on the socket's
    ''' I/O thread rather than the caller's.
    ''' </summary>
    Public Event BGPacketAvailable()

    Private Sub ConnectCallback(ByVal ar As IAsyncResult)
        Try
            ' Retrieve socket from state
            Dim ClientSocket As System.Net.Sockets.Socket = CType(ar.AsyncState, System.Net.Sockets.Socket)
            ClientSocket.EndConnect(ar)

            'Signal connection complete
            connectDone.Set()
            ' connectDone is set before OnConnect is raised, so Connect resumes while handlers
            ' run on the callback thread. Inside a handler, IsConnected may still read False.
            RaiseEvent OnConnect()

        Catch ex As Exception
            RaiseEvent LostCommunications("ConnectCallback->" & ex.ToString)
            Me.Disconnect()
            ' Connect waits on connectDone, so a failed connection must release it too.
            connectDone.Set()
        End Try

    End Sub 'ConnectCallback

#Region "Receive Data" ' receive region

    Private Sub Receive(ByVal client As System.Net.Sockets.Socket)
        Try
            ' Create the state object.
            Dim state As New StateObject
            state.workSocket = client


            ' Begin receiving the data from the remote device.
            client.BeginReceive(state.buffer, 0, state.BufferSize, 0, New AsyncCallback(AddressOf ReceiveCallback), state)

        Catch ex As Exception
            RaiseEvent LostCommunications("Receive->" & ex.ToString)
            Me.Disconnect()
        End Try
    End Sub 'Receive

    Private Sub ReceiveCallback(ByVal ar As IAsyncResult)
        Try
            ' Retrieve the state object and the client socket 
            ' from the asynchronous state object.
            Dim state As StateObject = CType(ar.AsyncState, StateObject)
            Dim client As System.Net.Sockets.Socket = state.workSocket
            Dim EndReceiveLoc As Integer = -1
            Dim StartResponseLoc As Integer = -1
            ' Read data from the remote device.
            Dim bytesRead As Integer = client.EndReceive(ar)
            ' Bytes become characters through the system default code page, the same encoding
            ' Send uses. The Asc-based readers rely on that pairing for byte values to come
            ' back unchanged.
            state.sb.Append(System.Text.Encoding.Default.GetString(state.buffer, 0, bytesRead))
            Select Case pChannelType

                Case ChannelType.Background

                    ' The background channel does no framing. Every read, complete or not, is
                    ' appended to pBackgroundSB and announced, so one packet can be split
                    ' across two BGPacketAvailable events.
                    pBackgroundSB.Append(state.sb.ToString)
                    state.sb = state.sb.Remove(0, state.sb.Length)
                    RaiseEvent BGPacketAvailable()

                Case ChannelType.Foreground, ChannelType.DataLink, ChannelType.AdHoc
                    ' Each end-line character closes one response. The text up to and
                    ' including that character is appended to pResponseString, not written
                    ' over it, so several responses that arrive before GetResponse runs come
                    ' out joined. With CR and LF as end characters, "abc" CR LF yields "abc"
                    ' CR and then a lone LF, and ResponseAvailable is raised twice.
                    ' GetResponse trims both away.
                    StartResponseLoc = state.sb.ToString.IndexOfAny(pCharsEndResponse)
                    While (StartResponseLoc >= 0)
                        SyncLock Me
                            pResponseString &= state.sb.ToString(0, StartResponseLoc + 1)
                        End SyncLock
                        state.sb.Remove(0, StartResponseLoc + 1)
                        RaiseEvent ResponseAvailable()
                        ' The signal is to start a receive operation
                        receiveDone.Set()
                        ' Anything after the last end character stays in state.sb. The same
                        ' StateObject is handed to the next BeginReceive, so later reads
                        ' complete it. Example: "OK!AB" delivers "OK!" and keeps "AB".
                        StartResponseLoc = state.sb.ToString.IndexOfAny(pCharsEndResponse)
                    End While

            End Select

            ' Zero bytes read means the remote side closed the stream. No further receive is
            ' posted, no event is raised and IsConnected keeps its value.
            If (bytesRead > 0) Then
                ' There might be more data, so start another receive
                client.BeginReceive(state.buffer, 0, state.BufferSize, 0, New AsyncCallback(AddressOf ReceiveCallback), state)
            End If
        Catch ex As Exception
            RaiseEvent LostCommunications("ReceiveCallback->" & ex.ToString)
            Me.Disconnect()
        End Try

    End Sub 'ReceiveCallback

    Private Sub ReceiveCallbackStringBuilder(ByVal ar As IAsyncResult)
        Try
            ' Retrieve the state object and the client socket 
            ' from the asynchronous state object.
            Dim state As StateObject = CType(ar.AsyncState, StateObject)
            Dim client As System.Net.Sockets.Socket = state.workSocket
            Dim ControlChars() As Char = New Char() {"?"c, "!"c, Chr(Val("&HA9"))}
            Dim EndReceiveLoc As Integer = -1
            Dim StartResponseLoc As Integer = -1
            ' Read data from the remote device.
            Dim bytesRead As Integer = client.EndReceive(ar)
            state.sb.Append(System.Text.Encoding.Default.GetString(state.buffer, 0, bytesRead))
            Select Case pTransferMode

                Case TransferModes.Binary
                    Dim BinarySizeLoc, BinarySize As Integer
                    Dim BGComplete As Boolean = False
                    Dim ComPacketComplete As Boolean = False
                    BinarySizeLoc = -1

                    ' while loop processes multiple binary packets if they arrive
                    ' while the length of the sb is greater than 0 there is or may be more than one binary packet in the string builder.
                    While ((state.sb.Length > 0))

                        ' Check To See if it Is a Com Packet
                        If (state.sb(0) = Chr(&HAA)) Then

                            'Get the size of the binary packet (next 2 bytes after header)
                            BinarySize = BinaryToInt(state.sb.ToString(1, 2))

                            'Break out of loop to read additional information if the null isn't in the string
                            If state.sb.Length <= BinarySize + 3 Then
                                Exit While
                            Else
                                pBackgroundSB.Append(state.sb.ToString(0, BinarySize + 3))
                                state.sb.Remove(0, BinarySize + 3)
                                BGComplete = True
                            End If

                            ' Check To See if it is a RESPONSE
                        ElseIf (state.sb(0) = Chr(&HA8)) Or (state.sb(0) = Chr(&HA9)) Then

                            'Get the size of the binary packet (next 2 bytes after header)
                            BinarySize = BinaryToInt(state.sb.ToString(1, 2))

                            'Break out of loop to read additional information if the null isn't in the string
                            If state.sb.Length <= BinarySize + 3 Then
                                Exit While
                            Else
                                pResponseString = state.sb.ToString(0, BinarySize + 3)
                                state.sb.Remove(0, BinarySize + 3)
                                ComPacketComplete = True
                            End If

                        Else ' unexpected response - remove for resych (should never happen)
                            state.sb.Remove(0, 1)
                        End If


                    End While

                    If (ComPacketComplete = True) Then
                        RaiseEvent BGPacketAvailable()
                        receiveDone.Set()
                    End If

                    If (BGComplete = True) Then
                        RaiseEvent BGPacketAvailable()
                        receiveDone.Set()
                    End If

                Case TransferModes.Hexidecimal
                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}
                    Dim tmpStr As String
                    tmpStr = state.sb.ToString
                    StartResponseLoc = tmpStr.LastIndexOfAny(ControlChars1)
                    If StartResponseLoc >= 0 Then ' should always find a last char in this case
                        ' We have End Line Char 
                        pResponseString &= tmpStr
                        state.sb.Remove(0, state.sb.Length)
                        RaiseEvent ResponseAvailable()
                        ' The signal is to start a receive operation
                        receiveDone.Set()
                    End If
                Case TransferModes.ASCII
                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}
                    Dim tmpStr As String
                    tmpStr = state.sb.ToString
                    StartResponseLoc = tmpStr.LastIndexOfAny(ControlChars1)
                    If StartResponseLoc >= 0 Then ' should always find a last char in this case
                        ' We have End Line Char 
                        pResponseString &= tmpStr
                        state.sb.Remove(0, state.sb.Length)
                        RaiseEvent ResponseAvailable()
                        ' The signal is to start a receive operation
                        receiveDone.Set()
                    End If
            End Select

            ' There might be more data, so start another receive
            client.BeginReceive(state.buffer, 0, state.BufferSize, 0, New AsyncCallback(AddressOf ReceiveCallback), state)
        Catch ex As Exception
            RaiseEvent LostCommunications("ReceiveCallbackStringBuilder->" & ex.ToString)
            Me.Disconnect()
        End Try

    End Sub 'ReceiveCallback

    Private Sub ReceiveCallbackNew(ByVal ar As IAsyncResult)
        Try


            ' Retrieve the state object and the client socket 
            ' from the asynchronous state object.
            Dim state As StateObject = CType(ar.AsyncState, StateObject)
            Dim client As System.Net.Sockets.Socket = state.workSocket
            Dim ControlChars() As Char = New Char() {"?"c, "!"c, Chr(Val("&HA9"))}
            Dim EndReceiveLoc As Integer = -1

            ' Read data from the remote device.
            Dim bytesRead As Integer = client.EndReceive(ar)
            state.sb.Append(System.Text.Encoding.Default.GetString(state.buffer, 0, bytesRead))

            Select Case pTransferMode

                Case TransferModes.Binary
                    Dim BGStartLocs() As Char = New Char() {Chr(Val("&HA8")), Chr(Val("&HA9"))}
                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}
                    Dim ControlChar As Char = Chr(Val("&HAA"))
                    Dim ComPacketComplete As Boolean = False
                    Dim BGComplete As Boolean = False
                    Dim BinarySize As Integer = -1
                    Dim StringCheck As String
                    Dim BGStartLoc As Integer
                    Dim BinaryLoc As Integer
                    Dim EndPacketLoc As Integer = -1


                    StringCheck = state.sb.ToString
                    BGStartLoc = StringCheck.IndexOfAny(BGStartLocs)
                    BinaryLoc = StringCheck.IndexOf(ControlChar)
                    If (BGStartLoc >= 0) Then ' Find End of background packet
                        EndPacketLoc = StringCheck.IndexOfAny(ControlChars1, BGStartLoc)
                    End If

                    If BinaryLoc >= 0 And StringCheck.Length > 3 Then
                        BinarySize = BinaryToInt(StringCheck.Substring(BinaryLoc + 1, 2))

                    End If

                    While (((BinaryLoc >= 0) And (StringCheck.Length > BinaryLoc + BinarySize + 3) And (BinarySize > 0)) Or ((BGStartLoc < EndPacketLoc) And (EndPacketLoc < BinaryLoc)))

                        If ((BinaryLoc >= 0) And (StringCheck.Length > BinaryLoc + BinarySize + 3) And (BinarySize > 0)) Then ' We have the full binary packet
                            pBackgroundString &= StringCheck.Substring(BinaryLoc, BinarySize + 3)
                            state.sb.Remove(0, BinaryLoc + BinarySize + 3)
                            StringCheck = state.sb.ToString
                            BGComplete = True

                        ElseIf (EndPacketLoc > BGStartLoc) And (EndPacketLoc < BinaryLoc) Then ' We have End Line Char
                            pResponseString &= StringCheck.Substring(BGStartLoc, EndPacketLoc - BGStartLoc + 1)
                            state.sb.Remove(0, EndPacketLoc + 1)
                            StringCheck = state.sb.ToString
                            ComPacketComplete = True

                        End If

                        BGStartLoc = StringCheck.IndexOfAny(BGStartLocs)
                        BinaryLoc = StringCheck.IndexOf(ControlChar)
                        If (BGStartLoc >= 0) Then ' Find End of background packet
                            EndPacketLoc = StringCheck.IndexOfAny(ControlChars1, BGStartLoc)
                        Else
                            EndPacketLoc = -1
                        End If
                        If BinaryLoc >= 0 And StringCheck.Length > 3 Then
                            BinarySize = BinaryToInt(StringCheck.Substring(BinaryLoc + 1, 2))
                        Else
                            BinarySize = -1
                        End If
                    End While

                    If (ComPacketComplete = True) Then
                        RaiseEvent BGPacketAvailable()
                        receiveDone.Set()
                    End If

                    If (BGComplete = True) Then
                        RaiseEvent BGPacketAvailable()
                        receiveDone.Set()
                    End If

                Case TransferModes.Hexidecimal
                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}
                    Dim tmpStr As String
                    tmpStr = state.sb.ToString
                    EndReceiveLoc = tmpStr.LastIndexOfAny(ControlChars1)
                    If EndReceiveLoc >= 0 Then ' should always find a last char in this case
                        ' We have End Line Char 
                        pResponseString &= tmpStr
                        state.sb.Remove(0, state.sb.Length)
                        RaiseEvent ResponseAvailable()
                        ' The signal is to start a receive operation
                        receiveDone.Set()
                    End If
                Case TransferModes.ASCII


                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}

                    Dim tmpStr As String
                    tmpStr = state.sb.ToString
                    EndReceiveLoc = tmpStr.LastIndexOfAny(ControlChars1)
                    If EndReceiveLoc >= 0 Then ' should always find a last char in this case
                        ' We have End Line Char 
                        pResponseString &= tmpStr
                        state.sb.Remove(0, state.sb.Length)
                        RaiseEvent ResponseAvailable()
                        ' The signal is to start a receive operation
                        receiveDone.Set()
                    End If
            End Select

            ' There might be more data, so start another receive
            client.BeginReceive(state.buffer, 0, state.BufferSize, 0, New AsyncCallback(AddressOf ReceiveCallback), state)
        Catch ex As Exception
            RaiseEvent LostCommunications("ReceiveCallbackNew->" & ex.ToString)
            Me.Disconnect()
        End Try

    End Sub 'ReceiveCallback

    Private Sub ReceiveCallbackOld(ByVal ar As IAsyncResult)
        Try
            ' Retrieve the state object and the client socket 
            ' from the asynchronous state object.
            Dim state As StateObject = CType(ar.AsyncState, StateObject)
            Dim client As System.Net.Sockets.Socket = state.workSocket
            Dim ControlChars() As Char = New Char() {"?"c, "!"c, Chr(Val("&HA9"))}
            Dim EndReceiveLoc As Integer = -1
            Dim StartResponseLoc As Integer = -1

            ' Read data from the remote device.
            Dim bytesRead As Integer = client.EndReceive(ar)
            state.sb.Append(System.Text.Encoding.Default.GetString(state.buffer, 0, bytesRead))

            Select Case pTransferMode

                Case TransferModes.Binary
                    Dim BGStartLocs() As Char = New Char() {Chr(Val("&HA8")), Chr(Val("&HA9"))}
                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}
                    Dim ControlChar As Char = Chr(Val("&HAA"))
                    Dim BinaryLoc As Integer

                    Dim BinarySize As Integer
                    Dim ComPacketComplete As Boolean = False
                    Dim StringCheck As String

                    StringCheck = state.sb.ToString
                    EndReceiveLoc = StringCheck.IndexOfAny(BGStartLocs)
                    If (EndReceiveLoc >= 0) Then ' Find End of background packet
                        StartResponseLoc = StringCheck.IndexOfAny(ControlChars1, EndReceiveLoc)
                    End If
                    BinaryLoc = StringCheck.IndexOf(ControlChar)

                    Select Case pTransferState

                        Case TransferStates.Background
                            While ((BinaryLoc >= 0) And (state.sb.Length > 3))
                                BinarySize = BinaryToInt(state.sb.ToString(BinaryLoc + 1, 2))
                                If ((state.sb.Length - BinaryLoc >= BinarySize)) Then
                                    pResponseString &= StringCheck.Substring(BinaryLoc, BinarySize + 3)
                                    state.sb.Remove(0, BinaryLoc + BinarySize + 3)

                                    StringCheck = state.sb.ToString
                                    BinaryLoc = StringCheck.IndexOf(ControlChar)
                                    ComPacketComplete = True
                                End If
                            End While
                            If ComPacketComplete = True Then
                                RaiseEvent BGPacketAvailable()
                                receiveDone.Set()
                            End If
                        Case TransferStates.WaitResponse
                            If EndReceiveLoc >= 0 And StartResponseLoc >= 0 Then
                                If EndReceiveLoc >= 0 And StartResponseLoc >= 0 And BinaryLoc > StartResponseLoc Then
                                    ' We have End Line Char 
                                    pResponseString &= state.sb.ToString(EndReceiveLoc, StartResponseLoc)
                                    state.sb.Remove(0, StartResponseLoc)
                                    RaiseEvent ResponseAvailable()
                                    EndReceiveLoc = -1
                                    ' The signal is to start a receive operation
                                    receiveDone.Set()

                                End If
                            End If
                    End Select

                Case TransferModes.Hexidecimal
                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}
                    Dim tmpStr As String
                    tmpStr = state.sb.ToString
                    StartResponseLoc = tmpStr.LastIndexOfAny(ControlChars1)
                    If StartResponseLoc >= 0 Then ' should always find a last char in this case
                        ' We have End Line Char 
                        pResponseString &= tmpStr
                        state.sb.Remove(0, state.sb.Length)
                        RaiseEvent ResponseAvailable()
                        ' The signal is to start a receive operation
                        receiveDone.Set()
                    End If

                Case TransferModes.ASCII
                    Dim ControlChars1() As Char = New Char() {"?"c, "!"c}
                    Dim tmpStr As String
                    tmpStr = state.sb.ToString
                    StartResponseLoc = tmpStr.LastIndexOfAny(ControlChars1)
                    If StartResponseLoc >= 0 Then ' should always find a last char in this case
                        ' We have End Line Char 
                        pResponseString &= tmpStr
                        state.sb.Remove(0, state.sb.Length)
                        RaiseEvent ResponseAvailable()
                        ' The signal is to start a receive operation
                        receiveDone.Set()
                    End If

            End Select


            ' There might be more data, so start another receive
            client.BeginReceive(state.buffer, 0, state.BufferSize, 0, New AsyncCallback(AddressOf ReceiveCallback), state)

        Catch ex As Exception
            RaiseEvent LostCommunications("ReceiveCallbackOld->" & ex.ToString)
            Me.Disconnect()
        End Try

    End Sub 'ReceiveCallback

#End Region ' Receive 

#Region "Send Data"

    ''' <summary>
    ''' BeginSend returns at once. SendCallback signals sendDone when the bytes are out.
    ''' Characters from Chr in the range 0x80 to 0xFF go out as the same bytes only under a
    ''' single-byte default code page.
    ''' </summary>
    Private Sub Send(ByVal client As System.Net.Sockets.Socket, ByVal data As String)
        ' Convert the string data to byte data using default(ForeGround Channel ASCII) Encoding.
        Dim byteData As Byte() = System.Text.Encoding.Default.GetBytes(data)

        ' Begin sending the data to the remote device.
        client.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback), client)

    End Sub

    Private Sub SendCallback(ByVal ar As IAsyncResult)
        Try
            ' Retrieve the socket from the state object.
            Dim client As System.Net.Sockets.Socket = CType(ar.AsyncState, System.Net.Sockets.Socket)

            ' Complete sending the data to the remote device.
            Dim bytesSent As Integer = client.EndSend(ar)

            ' Signal that all bytes have been sent.
            sendDone.Set()

        Catch ex As Exception
            RaiseEvent LostCommunications("SendCallBack->" & ex.ToString)
            Me.Disconnect()
        End Try

    End Sub

#End Region ' Send Data

#End Region ' Async Client Socket

#End Region


#Region "Binary Writes"

    ''' <summary>
    ''' Writes a 32 bit value as a hex string.
    ''' </summary>
    ''' <param name="data">The data type will be a 32 bit integer.</param>
    ''' <returns>The first part of the 32 bit value is masked by 0xFFFF.  This is converted to a hex string.
    ''' The second part of the 32 bit value is shifted down by 16 bits.  This is converted to a hex string 
    ''' and appended to the first hex string.  The complete hex string is returned.</returns>
    ''' <remarks></remarks>
    Public Function HexUINT32(ByVal data As Integer) As String
        ' The low half is written first, then the high half: 0x12345678 gives "5678" & "1234"
        ' = "56781234". For a negative value the shifted high half stays negative and formats
        ' with eight digits, so -1 gives "FFFF" & "FFFFFFFF".
        Try
            Dim numUINT16 As Integer
            Dim numUINT16Hi As Integer
            numUINT16 = data And &HFFFF
            numUINT16Hi = data >> 16
            HexUINT32 = (HexUINT16(numUINT16)) & HexUINT16(numUINT16Hi)

        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Converts a 16-bit value to a hex string.
    ''' </summary>
    ''' <param name="data">The data type will be a 16-bit value.</param>
    ''' <returns>This method will return a value in hex.</returns>
    ''' <remarks></remarks>
    Public Function HexUINT16(ByVal data As Integer) As String
        ' X4 is a minimum width. 10 gives "000A", values above 0xFFFF give more digits, and
        ' negative values give eight.
        Return data.ToString("X4")
    End Function

    ''' <summary>
    ''' Converts 8-bit value to a hex string.
    ''' </summary>
    ''' <param name="data">The data type will be an 8-bit value.</param>
    ''' <returns>This method will return a value in hex.</returns>
    ''' <remarks></remarks>
    Public Function HexUINT8(ByVal data As Integer) As String
        ' Two digits, so 10 gives "0A".
        Return data.ToString("X2")
    End Function

    ''' <summary>
    ''' Converts a 4-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be a 4-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinUINT4(ByVal data As Integer) As String
        Return ToBinaryBytes(data, 1)
    End Function

    ''' <summary>
    ''' Converts 8-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be an 8-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinINT8(ByVal data As Integer) As String
        Return ToBinaryBytes(data, 1)
    End Function

    ''' <summary>
    ''' Converts 8-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be an 8-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinUINT8(ByVal data As Integer) As String
        Return ToBinaryBytes(data, 1)
    End Function

    ''' <summary>
    ''' Converts a 16-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be a 16-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinUINT16(ByVal data As Integer) As String
        Return ToBinaryBytes(data, 2)
    End Function

    ''' <summary>
    ''' Converts a 32-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be a 32-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinUINT32(ByVal data As Integer) As String
        Return ToBinaryBytes(data, 4)
    End Function

    ''' <summary>
    ''' Converts a 16-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be a 16-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinINT16(ByVal data As Integer) As String
        Return ToBinaryBytes(data, 2)
    End Function

    ''' <summary>
    ''' Converts a 32-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be a 32-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinINT32(ByVal data As Integer) As String
        Return ToBinaryBytes(data, 4)
    End Function

    ''' <summary>
    ''' Converts a 32-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be a 32-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinFLOAT32(ByVal data As Integer) As String
        ' The Integer is written as its own four bytes with no floating-point conversion, so 1
        ' goes out as 00 00 00 01.
        Return ToBinaryBytes(data, 4)
    End Function

    ''' <summary>
    ''' Converts a 64-bit value to a binary value.
    ''' </summary>
    ''' <param name="data">The data type will be a 64-bit value.</param>
    ''' <returns>This method will return a value in binary.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinFLOAT64(ByVal data As Integer) As String
        ' Only the low 32 bits carry data. The top four bytes are zero, or 0xFF for a negative
        ' value, because the shift keeps the sign.
        Return ToBinaryBytes(data, 8)
    End Function

#End Region ' Binary Writes

#Region "Binary Reads"
    ''' <summary>
    ''' Converts a command string into its hex representation.
    ''' </summary>
    ''' <param name="CmdStr">A command string to be converted</param>
    ''' <returns>A hex string will be returned together with each character in the command string.</returns>
    ''' <remarks>This function will convert a command string into a hex equivalent string.  The end hex
    ''' string will have spaces in between each character.</remarks>
    Function HexString(ByVal CmdStr As String) As String
        Try
            Dim i As Integer
            Dim cmdArray() As Char
            Dim tmpString As String
            Dim tmpVal As Integer

            cmdArray = CmdStr.ToCharArray

            ' Each character becomes its Asc code as two hex digits and a space, and the
            ' trailing space is trimmed. "AB" gives "41 42".
            For i = 0 To UBound(cmdArray)
                ' convert to asci next
                tmpVal = Asc(cmdArray(i))
                tmpString &= tmpVal.ToString("X2") & " "
            Next

            'clean up the end by trimming
            HexString = Trim(tmpString)

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Converts a binary string to an integer.
    ''' </summary>
    ''' <param name="BinStr">This should be a binary string.</param>
    ''' <returns>The method will return an integer for the binary string.</returns>
    ''' <remarks></remarks>
    Public Shared Function BinaryToInt(ByVal BinStr As String) As Integer
        Try
            Dim i As Integer
            Dim cmdArray() As Char
            Dim tmpVal As Integer
            Dim IntVal As Integer = 0


            'convert to array so elements can be accessed
            cmdArray = BinStr.ToCharArray


            'reverse the array that each element value be properly shifted to its equivalent integer value 
            System.Array.Reverse(cmdArray, 0, cmdArray.Length)

            ' The order is big-endian. After the reverse, character i carries bits 8*i upward,
            ' so Chr(1) & Chr(2) gives 258. An empty string gives 0. Only four characters fit,
            ' because the Integer shift count wraps at 32.
            For i = 0 To UBound(cmdArray)

                ' convert to ascii next
                tmpVal = Asc(cmdArray(i))
                IntVal = IntVal + (tmpVal << (i * 8))

            Next

            BinaryToInt = IntVal

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Signed and unsigned members share values (INT16 = UINT16 = 2), so they cannot be told
    ''' apart once passed. rSTRING = 0 is the only member PullValue does not read.
    ''' </summary>
    Public Enum ByteSize As Byte
        UINT8 = 1
        UINT16 = 2
        UINT32 = 4
        INT16 = 2
        INT32 = 4
        INT8 = 1
        rSTRING = 0
    End Enum

    ''' <summary>
    ''' This read value will read from the command buffer(the string builder of async receive).  The
    ''' string builder data will also be removed based on the originating method.
    ''' </summary>
    ''' <param name="BinSB">The command buffer is the string builder object (ref - only to prevent copy)</param>
    ''' <param name="NumBytes">Number of bytes to read based upon the enumerated byte size</param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Shared Function PullValue(ByRef BinSB As System.Text.StringBuilder, ByVal NumBytes As ByteSize) As Integer
        Dim BinarySize As Integer = 0
        Try
            ' rSTRING consumes nothing and returns 0. Otherwise the value is peeked and then
            ' exactly NumBytes characters are removed from the front. With Chr(0) & Chr(5) &
            ' "x" and UINT16 the result is 5 and "x" is left. A buffer shorter than NumBytes
            ' yields 0 and is left as it was.
            If NumBytes = ByteSize.rSTRING Then
                ' Call for String Padding with zeros
            Else
                BinarySize = PeekValue(BinSB, NumBytes)
                BinSB = BinSB.Remove(0, NumBytes)
                Return BinarySize
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Only retrieves a value from the command buffer(the string builder of async receive). The string builder data 
    ''' will not be modified.
    ''' </summary>
    ''' <param name="BinSB">The command buffer is the string builder object (ref - only to prevent copy)</param>
    ''' <param name="NumBytes">Number of bytes to read based upon the enumerated byte size</param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Private Shared Function PeekValue(ByRef BinSB As System.Text.StringBuilder, ByVal NumBytes As ByteSize) As Integer
        Dim tmpVal, i As Integer
        Dim BinarySize As Integer = 0
        Dim ShiftValue As Integer
        ' The first character lands in the top byte. For UINT16 the shift starts at 8, so
        ' Chr(1) & Chr(2) gives 258, the same order as BinaryToInt. A buffer shorter than
        ' NumBytes yields 0.
        ShiftValue = ((NumBytes) - 1) * 8

        Try
            For i = 0 To NumBytes - 1
                tmpVal = Asc(BinSB(i))
                BinarySize = BinarySize + (tmpVal << ShiftValue)
                ShiftValue = ShiftValue - 8
            Next
            Return BinarySize

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Hex to binary conversion method
    ''' </summary>
    ''' <param name="HexStr">The hex string to be converted</param>
    ''' <returns>A binary string</returns>
    ''' <remarks>This method will return a binary string.  The binary string has to be accurately
    ''' represented in order for this method to function properly.  The data needs to separated by spaces.</remarks>
    Shared Function HexToBinary(ByVal HexStr As String) As String
        Dim binStr As String = String.Empty
        Try
            Dim i As Integer
            Dim rangeSplit() As String

            ' Tokens are split on single spaces and each is parsed with Val as hex, so "41 0D"
            ' gives "A" & CR. An empty token, from a doubled space or an empty input, becomes
            ' Chr(0).
            rangeSplit = HexStr.Split(" "c)

            For i = 0 To UBound(rangeSplit)
                binStr = binStr & Chr(Val("&H" & rangeSplit(i)))
            Next i

            HexToBinary = binStr

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Binary to hexidecimal conversion method
    ''' </summary>
    ''' <param name="BinaryStr">Binary string to be converted</param>
    ''' <returns>A hexidecimal string</returns>
    ''' <remarks>This method will convert a binary string into a hexidecimal string.  This has to be accurately
    ''' represented in order for this method to function properly.</remarks>
    Shared Function BinaryToHex(ByVal BinaryStr As String) As String
        Try
            Dim i As Integer
            Dim cmdArray() As Char
            Dim tmpVal As Integer
            Dim tmpString As String


            cmdArray = BinaryStr.ToCharArray

            ' Reverses HexToBinary for single-byte characters: Chr(65) & CR gives "41 0D".
            For i = 0 To UBound(cmdArray)

                ' convert to asci next
                tmpVal = Asc(cmdArray(i))
                tmpString &= tmpVal.ToString("X2") & " "

            Next

            BinaryToHex = Trim(tmpString)

        Catch ex As Exception

        End Try
    End Function

#End Region ' Binary Reads

#Region "OBVODEX Response Messaging Protocal"
    Private Enum StartCmdChars As Byte
        Binary = &H26 '&
        Hexidecimal = &H28 '(
        ASCII = &H24 '$
    End Enum

    Private Enum EndCmdChars As Byte
        Binary = &H26 '&
        Hexidecimal = &H29 ')
        ASCII = &H25 '%
    End Enum

    Private Enum StartReceiveChars As Byte
        Binary = &H26 '&
        Hexidecimal = &H28 '(
        ASCII = &H24 '$ 
    End Enum

    Private Enum EndReceiveChars As Byte
        Binary = &H26 '&
        Hexidecimal = &H29 ')
        ASCII = &H25 '%
    End Enum

    ''' <summary>
    ''' Enumerated value used to determine the transfer mode of the data to be read and written.
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum TransferModes
        Binary = 0
        Hexidecimal = 1
        ASCII = 2
    End Enum

    Public Enum ChannelType
        Background = 0  ' this channel is reserved for background commmunications.  
        Foreground = 1  ' used for numeric re and writes 
        DataLink = 2    ' used for dataLink (xml) re and writes
        AdHoc = 3       ' used for PC to PC re and writes
    End Enum

    Public Enum TransferStates
        Background = 0 ' this channel is reserved for background commmunications.  
        WaitResponse = 1 ' used for numeric re and writes 
    End Enum

    ''' <summary>
    ''' This function will provide the bytes needed to start a command
    ''' </summary>
    ''' <returns>status nonzero if error</returns>
    ''' <remarks></remarks>
    Function WriteStartCmd() As Integer

        ' WriteChar has no Return and so yields 0. Success therefore reads 0, and only an
        ' unknown mode gives -1.
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteChar("#"c)

            Case TransferModes.Binary
                Return WriteChar(Chr(Val("&HAA")))

            Case TransferModes.Hexidecimal
                Return WriteChar("*"c)

            Case Else
                Return -1
        End Select

    End Function

    ''' <summary>
    ''' This function will provide the bytes needed to end a command
    ''' </summary>
    ''' <returns>status nonzero if error</returns>
    ''' <remarks></remarks>
    Function WriteEndCmd() As Integer
        ' Every mode ends with CR and sends the whole queued buffer in one piece. WriteBuffer
        ' also switches TransferState to WaitResponse.
        Select Case pTransferMode

            Case TransferModes.ASCII
                WriteChar(Chr(13))
                WriteBuffer()

            Case TransferModes.Binary
                WriteChar(Chr(13))
                WriteBuffer()

            Case TransferModes.Hexidecimal
                WriteChar(Chr(13))
                WriteBuffer()

            Case Else
                Return -1 ' all error handling statements should return nonzero value like -1
        End Select

    End Function

    ''' <summary>
    ''' This function will write a 4 bit unsigned integer out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteUINT4(ByVal data As Integer) As Integer
        ' Values are appended to the out buffer with no separator. Nothing is sent until
        ' WriteEndCmd, or a WriteString containing CR. In ASCII mode, consecutive writes run
        ' together: 1 then 2 gives "12".
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalUINT4(data)

            Case TransferModes.Binary
                Return WriteBinaryUINT4(data)

            Case TransferModes.Hexidecimal
                Return WriteHexUINT4(data)

            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 8 bit integer out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteINT8(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalINT8(data)

            Case TransferModes.Binary
                Return WriteBinaryINT8(data)

            Case TransferModes.Hexidecimal
                Return WriteHexINT8(data)

            Case Else
                Return -1 ' all error handling statements should return nonzero value like -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 8 bit unsigned integer out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteUINT8(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalUINT8(data)

            Case TransferModes.Binary
                Return WriteBinaryUINT8(data)

            Case TransferModes.Hexidecimal
                Return WriteHexUINT8(data)

            Case Else
                Return -1 ' all error handling statements should return nonzero value like -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 16 bit integer out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteINT16(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalINT16(data)

            Case TransferModes.Binary
                Return WriteBinaryINT16(data)

            Case TransferModes.Hexidecimal
                Return WriteHexINT16(data)

            Case Else
                Return -1 ' all error handling statements should return nonzero value like -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 16 bit unsigned integer out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteUINT16(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalUINT16(data)

            Case TransferModes.Binary
                Return WriteBinaryUINT16(data)

            Case TransferModes.Hexidecimal
                Return WriteHexUINT16(data)

            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 32 bit unsigned integer out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteUINT32(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalUINT32(data)

            Case TransferModes.Binary
                Return WriteBinaryUINT32(data)

            Case TransferModes.Hexidecimal
                Return WriteHexUINT32(data)

            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 32 bit integer out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteINT32(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalINT32(data)

            Case TransferModes.Binary
                Return WriteBinaryINT32(data)

            Case TransferModes.Hexidecimal
                Return WriteHexINT32(data)

            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 32 bit float out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteFLOAT32(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalFLOAT32(data)

            Case TransferModes.Binary
                Return WriteBinaryFLOAT32(data)

            Case TransferModes.Hexidecimal
                Return WriteHexFLOAT32(data)

            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' This function will write a 64 bit float out the port
    ''' </summary>
    ''' <param name="data">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteFLOAT64(ByVal data As Integer) As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return WriteDecimalFLOAT64(data)

            Case TransferModes.Binary
                Return WriteBinaryFLOAT64(data)

            Case TransferModes.Hexidecimal
                Return WriteHexFLOAT64(data)

            Case Else
                Return -1
        End Select
    End Function


    Private Function WriteBuffer() As Integer
        ' The text is copied before the buffer is cleared, so the send carries exactly what
        ' was queued. An empty buffer still starts a zero-length send.
        Dim s As String = pOutBuffer.ToString(0, pOutBuffer.Length)
        Try
            pOutBuffer.Remove(0, pOutBuffer.Length)
            Send(client, s)
            Me.TransferState = TransferStates.WaitResponse
            Return 0
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' This function will write a string out the port
    ''' </summary>
    ''' <param name="str">Value to write to out port</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function WriteString(ByVal str As String) As Integer

        ' Encoding and decoding through the default code page replaces characters it cannot
        ' hold, so what is queued matches what Send will put on the wire.
        Dim ByteArray() As Byte = System.Text.Encoding.Default.GetBytes(str)
        pOutBuffer.Append(System.Text.Encoding.Default.GetString(ByteArray, 0, ByteArray.Length))
        ' Sends the whole buffer when the string holds a CR anywhere.
        If str.IndexOf(Chr(13)) >= 0 Then WriteBuffer()
    End Function

    Private Function WriteChar(ByVal c As Char) As Integer
        pOutBuffer.Append(c)
    End Function
#End Region 'OBVODEX communications messaging protocol

#Region "Output to Buffer and Send - Supporting Subs for above Functions"

    Private Shared Function ToBinaryBytes(ByVal data As Integer, ByVal numBytes As Integer) As String
        ToBinaryBytes = String.Empty
        Dim i As Integer
        ' Builds the result most significant byte first by prepending the low byte on each
        ' pass. 0x1234 in 2 bytes gives Chr(&H12) & Chr(&H34). The shift is arithmetic, so -2
        ' in 2 bytes gives FF FE. Bits above numBytes are dropped, so 0x12345 in 2 bytes gives
        ' 23 45.
        For i = numBytes - 1 To 0 Step -1
            ToBinaryBytes = Chr(data And Val("&HFF")) & ToBinaryBytes
            data = data >> 8
        Next
    End Function

    Private Function ToHexDigits(ByVal data As Integer, ByVal digits As Integer) As String
        Return data.ToString("X" & digits)
    End Function

    Private Function WriteBinaryUINT4(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 1))
    End Function

    Private Function WriteBinaryINT8(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 1))
    End Function

    Private Function WriteBinaryUINT8(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 1))
    End Function

    Private Function WriteBinaryUINT16(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 2))
    End Function

    Private Function WriteBinaryUINT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 4))
    End Function

    Private Function WriteBinaryINT16(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 2))
    End Function

    Private Function WriteBinaryINT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 4))
    End Function

    Private Function WriteBinaryFLOAT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 4))
    End Function

    Private Function WriteBinaryFLOAT64(ByVal data As Integer) As Integer
        pOutBuffer.Append(ToBinaryBytes(data, 8))
    End Function

    Private Function WriteDecimalUINT4(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("D"))
    End Function

    Private Function WriteDecimalINT8(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("D"))
    End Function

    Private Function WriteDecimalUINT8(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("D"))
    End Function

    Private Function WriteDecimalUINT16(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("D"))
    End Function

    Private Function WriteDecimalUINT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("D"))
    End Function

    Private Function WriteDecimalINT16(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("D"))
    End Function

    Private Function WriteDecimalINT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("D"))
    End Function

    Private Function WriteDecimalFLOAT32(ByVal data As Double) As Integer
        ' Formats with the current culture, so the decimal separator can be a comma. Where it
        ' is a point, 12 gives "12.000000".
        pOutBuffer.Append(data.ToString("F6"))
    End Function

    Private Function WriteDecimalFLOAT64(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("F6"))
    End Function

    Private Function WriteHexUINT4(ByVal data As Integer) As Integer
        ' X formats set only a minimum width. 10 gives "A", and a negative value always gives
        ' eight digits.
        pOutBuffer.Append(data.ToString("X1"))
    End Function

    Private Function WriteHexINT8(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X2"))
    End Function

    Private Function WriteHexUINT8(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X2"))
    End Function

    Private Function WriteHexUINT16(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X4"))
    End Function

    Private Function WriteHexUINT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X8"))
    End Function

    Private Function WriteHexINT16(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X4"))
    End Function

    Private Function WriteHexINT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X8"))
    End Function

    Private Function WriteHexFLOAT32(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X8"))
    End Function

    Private Function WriteHexFLOAT64(ByVal data As Integer) As Integer
        pOutBuffer.Append(data.ToString("X16"))
    End Function

#End Region 'Supporting Subs

#Region "Read from Response- Functions and Supporting Subs"

    ''' <summary>
    ''' Each read consumes its value from the front of pResponseString. Reads must follow the
    ''' order of the values in the response, and GetResponse clears the same text.
    ''' </summary>
    Public Function ReadUINT4() As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return ReadDecimalUINT4()

            Case TransferModes.Binary
                Return ReadBinaryUINT4()

            Case TransferModes.Hexidecimal
                Return ReadHexUINT4()

            Case Else
                Return -1
        End Select
    End Function

    Public Function ReadINT8() As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return ReadDecimalINT8()

            Case TransferModes.Binary
                Return ReadBinaryINT8()

            Case TransferModes.Hexidecimal
                Return ReadHexINT8()

            Case Else
                Return -1
        End Select
    End Function

    Public Function ReadUINT8() As Integer
        Select Case pTransferMode

            Case TransferModes.ASCII
                Return ReadDecimalUINT8()

            Case TransferModes.Binary
                Return ReadBinaryUINT8()

            Case TransferModes.Hexidecimal
                Return ReadHexUINT8()

            Case Else
                Return -1
        End Select
    End Function


    Public Function ReadINT16() As Integer
        Select Case pTransferMode
            Case TransferModes.ASCII
                Return ReadDecimalINT16()

            Case TransferModes.Binary
                Return ReadBinaryINT16()

            Case TransferModes.Hexidecimal
                Return ReadHexINT16()

            Case Else
                Return -1
        End Select
    End Function

    Public Function ReadUINT16() As Integer
        Select Case pTransferMode
            Case TransferModes.ASCII
                Return ReadDecimalUINT16()

            Case TransferModes.Binary
                Return ReadBinaryUINT16()

            Case TransferModes.Hexidecimal
                Return ReadHexUINT16()

            Case Else
                Return -1
        End Select
    End Function

    Public Function ReadUINT32() As Integer
        Select Case pTransferMode
            Case TransferModes.ASCII
                Return ReadDecimalUINT32()

            Case TransferModes.Binary
                Return ReadBinaryUINT32()

            Case TransferModes.Hexidecimal
                Return ReadHexUINT32()

            Case Else
                Return -1
        End Select
    End Function

    Public Function ReadINT32() As Integer
        Select Case pTransferMode
            Case TransferModes.ASCII
                Return ReadDecimalINT32()

            Case TransferModes.Binary
                Return ReadBinaryINT32()

            Case TransferModes.Hexidecimal
                Return ReadHexINT32()

            Case Else
                Return -1
        End Select
    End Function

    Public Function ReadFLOAT32() As Integer
        Select Case pTransferMode
            Case TransferModes.ASCII
                Return ReadDecimalFLOAT32()

            Case TransferModes.Binary
                Return ReadBinaryFLOAT32()

            Case TransferModes.Hexidecimal
                Return ReadHexFLOAT32()

            Case Else
                Return -1
        End Select
    End Function

    Public Function ReadFLOAT64() As Integer
        Select Case pTransferMode
            Case TransferModes.ASCII
                Return ReadDecimalFLOAT64()

            Case TransferModes.Binary
                Return ReadBinaryFLOAT64()

            Case TransferModes.Hexidecimal
                Return ReadHexFLOAT64()

            Case Else
                Return -1
        End Select
    End Function


    ' internal functions
    Private Function ReadBinaryBytes(ByVal numBytes As Integer) As Integer

        Dim IntVal As Integer = 0

        Try
            ' A response shorter than numBytes makes Substring throw inside the Try. The
            ' method then returns 0 and consumes nothing.
            IntVal = (BinaryToInt(pResponseString.Substring(0, numBytes)))
            pResponseString = pResponseString.Remove(0, numBytes)

            Return IntVal

        Catch ex As Exception

        End Try

    End Function

    Private Function ReadBinaryUINT4() As Integer
        Return ReadBinaryBytes(1)
    End Function

    Private Function ReadBinaryINT8() As Integer
        Return ReadBinaryBytes(1)
    End Function

    Private Function ReadBinaryUINT8() As Integer
        Return ReadBinaryBytes(1)
    End Function

    Private Function ReadBinaryINT16() As Integer
        Return ReadBinaryBytes(2)
    End Function

    Private Function ReadBinaryUINT16() As Integer
        Return ReadBinaryBytes(2)
    End Function

    Private Function ReadBinaryUINT32() As Integer
        Return ReadBinaryBytes(4)
    End Function

    Private Function ReadBinaryINT32() As Integer
        Return ReadBinaryBytes(4)
    End Function

    Private Function ReadBinaryFLOAT32() As Integer
        Return ReadBinaryBytes(4)
    End Function

    Private Function ReadBinaryFLOAT64() As Integer
        Return ReadBinaryBytes(8)
    End Function

    Private Function ReadDecimal() As Integer

        Dim controlChars() As Char = New Char() {Chr(13), Chr(32)}
        Dim dvalue As Integer
        ' The value runs up to the first CR or space, and Val stops at the first non-numeric
        ' character, so "12abc " gives 12. The value and the CR or space that ends it are
        ' consumed, so the next read starts at the next value. With neither character present,
        ' Substring(0, -1) throws, and this method does not catch it.
        dvalue = Val(Trim(pResponseString.Substring(0, pResponseString.IndexOfAny(controlChars))))
        pResponseString = pResponseString.Remove(0, pResponseString.IndexOfAny(controlChars) + 1)
        Return dvalue

    End Function

    Private Function ReadDecimalUINT4() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalINT8() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalUINT8() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalINT16() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalUINT16() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalUINT32() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalINT32() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalFLOAT32() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadDecimalFLOAT64() As Integer
        Return ReadDecimal()
    End Function

    Private Function ReadHexDigits(ByVal numDigits As Integer) As Integer
        Try
            If numDigits <> 0 Then
                Dim i As Integer
                Dim cmdArray() As Char
                Dim CurrVal As Integer
                Dim IntVal As Integer = 0

                cmdArray = pResponseString.Substring(0, numDigits).ToCharArray

                ' After the reverse, digit i carries 4*i bits, so "1A" gives 26. A numDigits
                ' of 0, or a response shorter than numDigits, returns 0 and consumes nothing.
                ' Only eight digits fit in an Integer, because the shift count wraps at 32.
                System.Array.Reverse(cmdArray, 0, cmdArray.Length)

                For i = 0 To UBound(cmdArray)
                    CurrVal = Val("&H" & cmdArray(i))
                    IntVal = IntVal + (CurrVal << (i * 4))
                Next
                pResponseString = pResponseString.Remove(0, numDigits)
                Return IntVal
            End If

        Catch ex As Exception

        End Try

    End Function

    Private Function ReadHexUINT4() As Integer
        Return ReadHexDigits(1)
    End Function

    Private Function ReadHexINT8() As Integer
        Return ReadHexDigits(2)
    End Function

    Private Function ReadHexUINT8() As Integer
        Return ReadHexDigits(2)
    End Function

    Private Function ReadHexINT16() As Integer
        Return ReadHexDigits(4)
    End Function

    Private Function ReadHexUINT16() As Integer
        Return ReadHexDigits(4)
    End Function

    Private Function ReadHexUINT32() As Integer
        Return ReadHexDigits(8)
    End Function

    Private Function ReadHexINT32() As Integer
        Return ReadHexDigits(8)
    End Function

    Private Function ReadHexFLOAT32() As Integer
        Return ReadHexDigits(8)
    End Function

    Private Function ReadHexFLOAT64() As Integer
        Return ReadHexDigits(16)
    End Function

#End Region 'Read from Response- Functions and Supporting Subs

#End Region 'Methods


End Class
