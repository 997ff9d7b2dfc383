// Stand-in for the ad server: a proxy on this machine that the banner downloads reach through
// http_proxy. It serves a blank placeholder for each banner (art that is missing here) and a
// page for each ad link; banners named on the command line are left out (404).
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace AdServer
{
    public static class Program
    {
        /// <summary>
        /// AdServer.exe PORT [BANNER ...], e.g. AdServer.exe 8080 ad-en1.gif
        /// </summary>
        public static void Main(string[] args)
        {
            TcpListener listener = new TcpListener(IPAddress.Loopback, int.Parse(args[0]));
            listener.Start();
            while (true)
            {
                using (TcpClient client = listener.AcceptTcpClient())
                using (NetworkStream stream = client.GetStream())
                {
                    StreamReader reader = new StreamReader(stream, Encoding.ASCII);
                    string[] request = (reader.ReadLine() ?? "").Split(' ');
                    while (!string.IsNullOrEmpty(reader.ReadLine())) { }
                    string name = request.Length > 1 ? request[1].Substring(request[1].LastIndexOf('/') + 1) : "";
                    Console.WriteLine(string.Join(" ", request));
                    Respond(stream, name, args.Skip(1).Contains(name));
                }
            }
        }

        private static void Respond(Stream stream, string name, bool leftOut)
        {
            string type = "text/html";
            byte[] body;
            if (name.EndsWith(".gif") && !leftOut)
            {
                type = "image/gif";
                body = Placeholder(name.EndsWith("2.gif") ? 300 : 468, 60);
            }
            else if (name.EndsWith(".html") || name == "")
            {
                body = Encoding.ASCII.GetBytes("<html><body><h1>Ad page " + name + "</h1></body></html>");
            }
            else
            {
                Write(stream, "404 Not Found", type, new byte[0]);
                return;
            }
            Write(stream, "200 OK", type, body);
        }

        /// <summary>
        /// A blank banner: light grey with a thin border.
        /// </summary>
        private static byte[] Placeholder(int width, int height)
        {
            using (Bitmap banner = new Bitmap(width, height))
            using (Graphics graphics = Graphics.FromImage(banner))
            using (MemoryStream gif = new MemoryStream())
            {
                graphics.Clear(Color.Gainsboro);
                graphics.DrawRectangle(Pens.Gray, 0, 0, width - 1, height - 1);
                banner.Save(gif, ImageFormat.Gif);
                return gif.ToArray();
            }
        }

        private static void Write(Stream stream, string status, string type, byte[] body)
        {
            byte[] head = Encoding.ASCII.GetBytes("HTTP/1.0 " + status + "\r\nContent-Type: " + type +
                "\r\nContent-Length: " + body.Length + "\r\nConnection: close\r\n\r\n");
            stream.Write(head, 0, head.Length);
            stream.Write(body, 0, body.Length);
        }
    }
}
