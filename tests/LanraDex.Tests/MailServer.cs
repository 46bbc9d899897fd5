/*
 * Runs a real SMTP server as a child process for the tests and reads back what it stored. The
 * constructor picks a port, starts aiosmtpd on it, then waits until it accepts connections.
 * Messages reads the delivered files, and Dispose kills the process.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace LanraDex.Tests
{
    /// <summary>
    /// A real SMTP server on 127.0.0.1 for the tests: Debian's aiosmtpd, storing what it receives
    /// in a maildir.
    /// </summary>
    public sealed class MailServer : IDisposable
    {
        private readonly string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        private readonly Process server;

        public MailServer()
        {
            // Binding to port 0 lets the system choose a free port, which is read back and
            // released for the server to take.
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            Port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            server = Process.Start("/usr/bin/python3", $"-m aiosmtpd -n -l 127.0.0.1:{Port} -c aiosmtpd.handlers.Mailbox {dir}");
            // Polls up to 100 times, 100 ms apart, so for about ten seconds; if no connect
            // succeeds, the constructor still returns.
            for (int i = 0; i < 100; i++)
            {
                try
                {
                    new TcpClient("127.0.0.1", Port).Close();
                    return;
                }
                catch (SocketException)
                {
                    Thread.Sleep(100);
                }
            }
        }

        public int Port { get; }

        /// <summary>
        /// The maildir's new folder exists only once a message is stored, so its absence yields an
        /// empty array.
        /// </summary>
        public string[] Messages() =>
            Directory.Exists(Path.Combine(dir, "new")) ? Directory.GetFiles(Path.Combine(dir, "new")).Select(File.ReadAllText).ToArray() : new string[0];

        public void Dispose() => server.Kill();
    }
}
