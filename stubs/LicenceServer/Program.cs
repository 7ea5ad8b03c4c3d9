// STAND-IN, not the product's licence server: a small console program that speaks the licence
// client's protocol (017_SecureOnCloudClient: one write per message, Base64 text encrypted by
// CEnc) on 127.0.0.1 at the port given on its command line, and always refuses.
// Usage: mono LicenceServer.exe PORT
using System;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SecureOnCloudClient
{
    static class LicenceServer
    {
        static int Main(string[] args)
        {
            int port;
            if (args.Length < 1 || !int.TryParse(args[0], out port))
            {
                Console.Error.WriteLine("usage: LicenceServer PORT");
                return 2;
            }
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("Licence stand-in listening on 127.0.0.1:" + port + " (refuses every request)");
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => Serve(client)) { IsBackground = true }.Start();
            }
        }

        static void Serve(TcpClient client)
        {
            using (client)
            {
                NetworkStream stream = client.GetStream();
                var buffer = new byte[4096];
                while (true)
                {
                    int n;
                    try { n = stream.Read(buffer, 0, buffer.Length); } catch { return; }
                    if (n <= 0) return;
                    string request;
                    try { request = CEnc.SDecrypt(Encoding.ASCII.GetString(buffer, 0, n)); } catch { request = ""; }
                    Console.WriteLine("request: " + request);
                    // GREGISTERKEY and GUNREGISTER alike: no licence is ever granted.
                    byte[] reply = Encoding.ASCII.GetBytes(CEnc.SEncrypt("REFUSED|none|0"));
                    try { stream.Write(reply, 0, reply.Length); } catch { return; }
                }
            }
        }
    }
}
