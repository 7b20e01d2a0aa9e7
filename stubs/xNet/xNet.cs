// Stand-in for xNet (xNet.dll): request parameters, URL encoding and the proxy settings that
// InventoryControl hands to its own HTTP code (Service.Web), written from their callers.
using System.Collections.Generic;

namespace xNet
{
    /// <summary>Query parameters in the order they were added.</summary>
    public class RequestParams : List<KeyValuePair<string, string>> { }

    public static class Http
    {
        /// <summary>Percent-encodes a value for a query string or form body; null gives "".</summary>
        public static string UrlEncode(string str)
        {
            return str == null ? "" : System.Net.WebUtility.UrlEncode(str);
        }
    }

    /// <summary>A proxy server and its credentials.</summary>
    public abstract class ProxyClient
    {
        public string Host { get; private set; }
        public int Port { get; private set; }
        public string Username { get; private set; }
        public string Password { get; private set; }

        protected ProxyClient(string host, int port, string username, string password)
        {
            Host = host;
            Port = port;
            Username = username;
            Password = password;
        }
    }

    public class HttpProxyClient : ProxyClient
    {
        public HttpProxyClient(string host, int port, string username, string password)
            : base(host, port, username, password) { }
    }
}
