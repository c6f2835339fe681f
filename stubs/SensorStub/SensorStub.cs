// Stand-in for the vision sensor, which is a device and is not rebuilt here. It listens on
// 127.0.0.1 on the communications library's channel ports and answers just enough for the
// library's jobs to run:
//   command port (3246, Foreground and Background): "#text" CR [LF] is answered "text !", an
//     empty command "?"; a binary frame (0xAA, two-byte big-endian length, payload, 0x0D) is
//     sent back as it came;
//   DataLink (3247) and AdHoc (4000): "#text" CR [LF] is answered "text" CR LF.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SensorStub
{
    public sealed class SensorServer : IDisposable
    {
        private readonly List<TcpListener> listeners = new List<TcpListener>();

        public int CommandPort { get; private set; }
        public int DataLinkPort { get; private set; }
        public int AdHocPort { get; private set; }

        /// <summary>Starts listening; a port of 0 takes a free one, read back from the properties.</summary>
        public SensorServer(int commandPort = 3246, int dataLinkPort = 3247, int adHocPort = 4000)
        {
            CommandPort = Listen(commandPort, true);
            DataLinkPort = Listen(dataLinkPort, false);
            AdHocPort = Listen(adHocPort, false);
        }

        private int Listen(int port, bool commandChannel)
        {
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            listeners.Add(listener);
            var thread = new Thread(() => Accept(listener, commandChannel)) { IsBackground = true };
            thread.Start();
            return ((IPEndPoint)listener.LocalEndpoint).Port;
        }

        private static void Accept(TcpListener listener, bool commandChannel)
        {
            try
            {
                while (true)
                {
                    TcpClient client = listener.AcceptTcpClient();
                    var thread = new Thread(() => Serve(client, commandChannel)) { IsBackground = true };
                    thread.Start();
                }
            }
            catch (SocketException) { }
            catch (ObjectDisposedException) { }
        }

        private static void Serve(TcpClient client, bool commandChannel)
        {
            using (client)
            using (NetworkStream stream = client.GetStream())
            {
                try
                {
                    int first;
                    while ((first = stream.ReadByte()) >= 0)
                    {
                        if (first == '#')
                        {
                            string text = ReadLine(stream);
                            string reply = commandChannel ? (text.Length == 0 ? "?" : text + " !") : text + "\r\n";
                            byte[] bytes = Encoding.ASCII.GetBytes(reply);
                            stream.Write(bytes, 0, bytes.Length);
                        }
                        else if (first == 0xAA && commandChannel)
                        {
                            byte[] length = ReadExactly(stream, 2);
                            byte[] rest = ReadExactly(stream, (length[0] << 8) | length[1]);
                            var frame = new byte[3 + rest.Length];
                            frame[0] = 0xAA;
                            length.CopyTo(frame, 1);
                            rest.CopyTo(frame, 3);
                            stream.Write(frame, 0, frame.Length);
                        }
                        // Anything else, such as the LF after a CR, is passed over.
                    }
                }
                catch (IOException) { }
            }
        }

        /// <summary>Reads up to CR or LF; a CR LF pair ends the line on the CR and the LF is passed over later.</summary>
        private static string ReadLine(Stream stream)
        {
            var text = new StringBuilder();
            int b;
            while ((b = stream.ReadByte()) >= 0 && b != '\r' && b != '\n')
            {
                text.Append((char)b);
            }
            return text.ToString();
        }

        private static byte[] ReadExactly(Stream stream, int count)
        {
            var buffer = new byte[count];
            int read = 0;
            while (read < count)
            {
                int n = stream.Read(buffer, read, count - read);
                if (n == 0) throw new EndOfStreamException();
                read += n;
            }
            return buffer;
        }

        public void Dispose()
        {
            foreach (TcpListener listener in listeners) listener.Stop();
        }

        /// <summary>Arguments: command port, DataLink port, AdHoc port (defaults 3246 3247 4000).</summary>
        public static void Main(string[] args)
        {
            int Port(int index, int fallback) => args.Length > index ? int.Parse(args[index]) : fallback;
            using (var server = new SensorServer(Port(0, 3246), Port(1, 3247), Port(2, 4000)))
            {
                Console.WriteLine("Sensor stand-in on 127.0.0.1: command {0}, DataLink {1}, AdHoc {2}. Ctrl+C stops it.",
                    server.CommandPort, server.DataLinkPort, server.AdHocPort);
                Thread.Sleep(Timeout.Infinite);
            }
        }
    }
}
