// Stand-in for InventoryControl's server: the client, trial and utils hosts under one address
// (http://127.0.0.1:PORT/client/, /trial/, /utils/), answering the client's envelope
// {status, result, error_msg, error_code}. The server checks each client request's softkey with
// its licence service; the licence service's stand-in always refuses, so every client request is
// refused with error_code "tariff_expired" and every trial call is refused. No key is made.
// Start: mono InventoryServer.exe [port]   (port 9010 unless given)
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;

namespace InventoryServer
{
    /// <summary>
    /// Stand-in for the licence server: it always refuses, so no softkey passes.
    /// </summary>
    public static class LicenceService
    {
        public static bool Check(string softkey) => false;
    }

    public static class Program
    {
        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 9010;
            var listener = Start(port);
            Console.WriteLine("InventoryServer stand-in on http://127.0.0.1:" + port + "/");
            Serve(listener);
        }

        public static HttpListener Start(int port)
        {
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            return listener;
        }

        /// <summary>
        /// Answers requests one at a time until the listener is stopped.
        /// </summary>
        public static void Serve(HttpListener listener)
        {
            while (true)
            {
                HttpListenerContext ctx;
                try
                {
                    ctx = listener.GetContext();
                }
                catch
                {
                    return;
                }
                string body = new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd();
                var parameters = (ctx.Request.Url.Query.TrimStart('?') + "&" + body).Split('&')
                    .Select(p => p.Split(new[] { '=' }, 2)).Where(p => p.Length == 2)
                    .GroupBy(p => WebUtility.UrlDecode(p[0])).ToDictionary(g => g.Key, g => WebUtility.UrlDecode(g.First()[1]));
                parameters.TryGetValue("method", out string method);
                parameters.TryGetValue("softkey", out string softkey);
                string path = ctx.Request.Url.AbsolutePath.Trim('/');
                string reply = Answer(path, method, softkey);
                Console.WriteLine(DateTime.Now.ToString("s") + " " + path + " " + method + " -> " + reply);
                var bytes = Encoding.UTF8.GetBytes(reply);
                ctx.Response.ContentType = "application/json; charset=utf-8";
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                ctx.Response.Close();
            }
        }

        static string Answer(string path, string method, string softkey)
        {
            switch (path)
            {
                case "client":
                    return LicenceService.Check(softkey)
                        ? Fail("Неизвестный метод")
                        : Fail("Срок действия тарифа истёк", "tariff_expired");
                case "trial":
                    return Fail("Сервер лицензий отказал в запросе");
                case "utils":
                    return Fail("Неизвестный метод");
                default:
                    return Fail("Неизвестный адрес");
            }
        }

        static string Fail(string message, string code = null)
        {
            return "{\"status\":\"fail\",\"error_msg\":\"" + message + "\"" + (code == null ? "" : ",\"error_code\":\"" + code + "\"") + "}";
        }
    }
}
