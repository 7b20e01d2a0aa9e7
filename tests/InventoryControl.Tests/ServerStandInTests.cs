using System;
using System.Collections.Generic;
using System.Threading;
using System.Net;
using System.Net.Sockets;
using System.Threading.Tasks;
using InventoryControl.Server;
using Xunit;

// The server stand-in (stubs/InventoryServer) as the client's Request code sees it, at the address
// of the local settings.
public class ServerStandInTests
{
    [Fact]
    public async Task RefusesClientAndTrialRequests()
    {
        var l = new TcpListener(IPAddress.Loopback, 0);
        l.Start();
        int port = ((IPEndPoint)l.LocalEndpoint).Port;
        l.Stop();
        var listener = InventoryServer.Program.Start(port);
        var serve = Task.Run(() => InventoryServer.Program.Serve(listener));
        InventoryControl.Printer.Config.Current.Server = "http://127.0.0.1:" + port + "/";
        try
        {
            // Request.Get needs WPF (App.SoftKey), so the client request goes through GetAlternate.
            var auth = new xNet.RequestParams { new KeyValuePair<string, string>("method", "auth"), new KeyValuePair<string, string>("softkey", "any") };
            Assert.Contains("\"error_code\":\"tariff_expired\"", await InventoryControl.Service.Web.Get(Request.ClientHost, auth, CancellationToken.None, 1));
            var e = await Assert.ThrowsAsync<Exception>(() => Request.GetAlternate(Request.ClientHost, new Dictionary<string, string> { { "method", "get_shops" } }));
            Assert.Equal("Срок действия тарифа истёк", e.Message);
            await Assert.ThrowsAsync<Exception>(() => SoftKeys.CheckKey("any"));
        }
        finally
        {
            listener.Stop();
            await serve;
        }
    }
}
