// Stand-in for the vendors' TLS endpoints (port 443 in the code): a loopback TLS listener that decrypts each
// connection with the stand-in's certificate (made and trusted by stubs/start-web.sh) and relays its bytes to the
// HTTP stand-in, so code that speaks raw HTTP over SslStream reaches the same services.
using System;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Cryptography.X509Certificates;
using System.Threading;
using System.Threading.Tasks;

namespace WebStandIn
{
    public sealed class TlsFront : IDisposable
    {
        private readonly TcpListener listener;
        private readonly X509Certificate2 certificate;
        private readonly int httpPort;

        public TlsFront(int tlsPort, string pfxPath, int httpPort)
        {
            listener = new TcpListener(IPAddress.Loopback, tlsPort);
            certificate = new X509Certificate2(pfxPath, "");
            this.httpPort = httpPort;
        }

        public void Start()
        {
            listener.Start();
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient client;
                    try { client = listener.AcceptTcpClient(); }
                    catch (Exception) { return; }
                    ThreadPool.QueueUserWorkItem(_ => Relay(client));
                }
            }) { IsBackground = true }.Start();
        }

        private void Relay(TcpClient client)
        {
            try
            {
                using (client)
                using (var tls = new SslStream(client.GetStream(), false))
                using (var http = new TcpClient())
                {
                    tls.AuthenticateAsServer(certificate, false, System.Security.Authentication.SslProtocols.Tls12, false);
                    http.Connect(IPAddress.Loopback, httpPort);
                    var plain = http.GetStream();
                    var up = Task.Run(() => Pump(tls, plain));
                    Pump(plain, tls);
                    up.Wait(1000);
                }
            }
            catch (Exception ex)
            {
                Console.WriteLine("tls front: " + ex.Message);
            }
        }

        private static void Pump(Stream from, Stream to)
        {
            var buffer = new byte[8192];
            try
            {
                int n;
                while ((n = from.Read(buffer, 0, buffer.Length)) > 0) { to.Write(buffer, 0, n); to.Flush(); }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
        }

        public void Dispose() { listener.Stop(); }
    }
}
