Imports System.Net.Sockets
Imports System.Text
''' <summary>
''' Keeps one socket's receive state across async callbacks; buffer holds BufferSize + 1 bytes.
''' </summary>
Public Class StateObject
    ' Client socket.
    Public workSocket As Socket = Nothing
    ' Size of receive buffer.
    Public BufferSize As Integer = 400 * 1024
    ' Receive buffer.
    Public buffer(BufferSize) As Byte
    ' Received data string.
    Public sb As New StringBuilder

End Class
