/*
 * Checks how Request.GetAlternate reads the server's envelope. Each test starts an HttpListener on
 * a free loopback port, serves one canned body, and awaits both the reply and the serving task. A
 * status of ok yields a Response whose Message holds the result. A status of fail, a body that is
 * not JSON, and a server that cannot be reached each throw an Exception carrying the message shown
 * to the user.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using InventoryControl.Server;
using Xunit;

// The response envelope as Request reads it, over Service.Web and a local HTTP listener.
public class RequestTests
{
    /// <summary>
    /// Binds to port 0 so the system picks an unused port, reads it, then releases it for the test
    /// to use.
    /// </summary>
    static int FreePort()
    {
        var l = new TcpListener(IPAddress.Loopback, 0);
        l.Start();
        int port = ((IPEndPoint)l.LocalEndpoint).Port;
        l.Stop();
        return port;
    }

    // Serves one request with the given body and returns what GetAlternate made of it.
    static async Task<Response> Ask(string body, Dictionary<string, string> query = null)
    {
        string host = "http://127.0.0.1:" + FreePort() + "/";
        using (var listener = new HttpListener())
        {
            listener.Prefixes.Add(host);
            listener.Start();
            var serve = Task.Run(() =>
            {
                var ctx = listener.GetContext();
                // Replaces {q} with the decoded q query value, so the reply shows what the server
                // received.
                var bytes = Encoding.UTF8.GetBytes(body.Replace("{q}", ctx.Request.QueryString["q"]));
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                ctx.Response.Close();
            });
            // An absent query becomes an empty dictionary, so GetAlternate is never called with
            // null.
            var response = await Request.GetAlternate(host, query ?? new Dictionary<string, string>());
            await serve;
            return response;
        }
    }

    [Fact]
    public async Task OkReturnsResult()
    {
        // The value holds a space, an ampersand and an equals sign; it comes back whole only if
        // the query was encoded and decoded correctly.
        var r = await Ask("{\"status\":\"ok\",\"result\":{\"q\":\"{q}\"}}", new Dictionary<string, string> { { "q", "a b&c=d" } });
        Assert.True(r.IsSuccess);
        Assert.Equal("a b&c=d", r.Message["q"].ToString());
    }

    [Fact]
    public async Task FailThrowsServerMessage()
    {
        var e = await Assert.ThrowsAsync<Exception>(() => Ask("{\"status\":\"fail\",\"error_msg\":\"Нет товара\"}"));
        Assert.Equal("Нет товара", e.Message);
    }

    [Fact]
    public async Task TariffExpiredIsCodeOne()
    {
        string body = "{\"status\":\"fail\",\"error_msg\":\"Тариф истёк\",\"error_code\":\"tariff_expired\"}";
        var e = await Assert.ThrowsAsync<Exception>(() => Ask(body));
        Assert.Equal("Тариф истёк", e.Message);
        // GetAlternate throws before a Response can be inspected, so the private ReturnResponse is
        // called by reflection on the same body to check that error_code "tariff_expired" sets
        // IsTariffExpired.
        var read = typeof(Request).GetMethod("ReturnResponse", BindingFlags.NonPublic | BindingFlags.Static);
        var r = (Response)read.Invoke(null, new object[] { body, CancellationToken.None });
        Assert.True(r.IsTariffExpired);
    }

    [Fact]
    public async Task NonJsonIsBadReply()
    {
        var e = await Assert.ThrowsAsync<Exception>(() => Ask("<html>oops</html>"));
        // The raw body follows the fixed prefix unchanged.
        Assert.Equal("Неверный ответ от сервера: <html>oops</html>", e.Message);
    }

    [Fact]
    public async Task NoServerIsConnectionError()
    {
        // The port from FreePort has no listener once released, so the connection is refused.
        var e = await Assert.ThrowsAsync<Exception>(() =>
            Request.GetAlternate("http://127.0.0.1:" + FreePort() + "/", new Dictionary<string, string>()));
        Assert.Equal("Не удалось соединиться с сервером", e.Message);
    }
}
