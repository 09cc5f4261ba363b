// Stand-in for the web, which can't be reached here: one small HTTP server on 127.0.0.1 that the
// programs reach as their proxy (http_proxy=http://127.0.0.1:<port>).
// Started as: WebStandIn [port] [site folder] [outbox file]   (defaults: 8080, site beside this
// program, outbox.txt in the current folder)
// - www.toolsite.example: serves the files of the site folder (version.txt among them).
// - www.mailrelay.example/ss/ssmail.php?from=..&to=..&subject=..&text=..: appends the mail to the outbox
//   file and answers OK.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace WebStandIn
{
    static class Program
    {
        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8080;
            string site = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site");
            string outbox = args.Length > 2 ? args[2] : "outbox.txt";
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("Web stand-in on http://127.0.0.1:" + port + "/, site " + site + ", outbox " + Path.GetFullPath(outbox));
            while (true)
            {
                using (TcpClient client = listener.AcceptTcpClient())
                using (NetworkStream stream = client.GetStream())
                {
                    var reader = new StreamReader(stream, Encoding.ASCII);
                    string[] request = (reader.ReadLine() ?? "").Split(' ');
                    string host = null, line;
                    while (!string.IsNullOrEmpty(line = reader.ReadLine()))
                        if (line.StartsWith("Host:", StringComparison.OrdinalIgnoreCase)) host = line.Substring(5).Trim();
                    if (request.Length < 2) continue;
                    // A proxy is asked for the whole address; a plain server for the path alone.
                    var uri = new Uri(request[1].StartsWith("http://") ? request[1] : "http://" + host + request[1]);
                    Console.WriteLine(request[0] + " " + uri);
                    Answer(stream, Handle(uri, site, outbox));
                }
            }
        }

        static string Handle(Uri uri, string site, string outbox)
        {
            if (uri.Host == "www.mailrelay.example" && uri.AbsolutePath == "/ss/ssmail.php")
            {
                var mail = new StringBuilder();
                foreach (string pair in uri.Query.TrimStart('?').Split('&'))
                {
                    string[] parts = pair.Split(new[] { '=' }, 2);
                    mail.AppendLine(Uri.UnescapeDataString(parts[0]) + ": " + (parts.Length > 1 ? Uri.UnescapeDataString(parts[1].Replace('+', ' ')) : ""));
                }
                File.AppendAllText(outbox, mail.AppendLine().ToString());
                return "OK";
            }
            string file = Path.Combine(site, Uri.UnescapeDataString(uri.AbsolutePath).TrimStart('/'));
            if (uri.Host == "www.toolsite.example" && File.Exists(file))
                return File.ReadAllText(file);
            return null;
        }

        static void Answer(Stream stream, string body)
        {
            byte[] content = Encoding.UTF8.GetBytes(body ?? "Not found");
            string head = "HTTP/1.1 " + (body == null ? "404 Not Found" : "200 OK") + "\r\nContent-Type: text/plain; charset=utf-8\r\nContent-Length: " + content.Length + "\r\nConnection: close\r\n\r\n";
            byte[] headBytes = Encoding.ASCII.GetBytes(head);
            stream.Write(headBytes, 0, headBytes.Length);
            stream.Write(content, 0, content.Length);
        }
    }
}
