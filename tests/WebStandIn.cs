using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace MarbleBlastTools.Tests
{
    [CollectionDefinition("web")]
    public class WebCollection : ICollectionFixture<WebStandIn> { }

    /// <summary>
    /// Starts the web stand-in once for the tests of the "web" collection, with a site folder and
    /// an outbox of its own, and points this process's web requests and browser engine at it.
    /// </summary>
    public class WebStandIn : IDisposable
    {
        public readonly string Site = TempFolder.Make();
        public string Outbox { get { return Path.Combine(Site, "outbox.txt"); } }
        readonly Process server;

        public WebStandIn()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            server = Process.Start(new ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebStandIn.exe"), port + " " + Site + " " + Outbox) { UseShellExecute = false });
            for (int i = 0; i < 100; i++)
            {
                try { new TcpClient("127.0.0.1", port).Close(); break; }
                catch (SocketException) { Thread.Sleep(100); }
            }
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" + port);
            Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit");
        }

        public void Dispose()
        {
            server.Kill();
        }

        public void Serve(string file, string text)
        {
            File.WriteAllText(Path.Combine(Site, file), text);
        }
    }
}
