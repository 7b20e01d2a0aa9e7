/*
 * Sends the request through HttpClient, optionally via Proxy, and retries on any exception. The
 * first response that arrives has its body returned whatever its status code, so error pages come
 * back as text too.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using xNet;

namespace InventoryControl.Service
{
    /// <summary>
    /// HTTP transport for Server.Request. Both calls return the response body as text, or null when
    /// the server cannot be reached after the given number of tries.
    /// </summary>
    public static class Web
    {
        /// <summary>
        /// Proxy for all requests; null connects directly.
        /// </summary>
        public static ProxyClient Proxy;

        public static Task<string> Get(string url, RequestParams parameters, CancellationToken cancelToken, int tries)
        {
            // Each value is URL-encoded and keys are left as they are. With no parameters, the
            // bare url is used without a "?".
            string query = string.Join("&", parameters.Select(p => p.Key + "=" + Http.UrlEncode(p.Value)));
            return Send(() => new HttpRequestMessage(HttpMethod.Get, query == "" ? url : url + "?" + query), cancelToken, tries);
        }

        public static Task<string> Post(string url, string urlEncodedBody, CancellationToken cancelToken, int tries)
        {
            return Send(() => new HttpRequestMessage(HttpMethod.Post, url)
            {
                Content = new StringContent(urlEncodedBody, Encoding.UTF8, "application/x-www-form-urlencoded")
            }, cancelToken, tries);
        }

        /// <summary>
        /// Takes a factory rather than a message because an HttpRequestMessage can be sent only
        /// once, so each try builds a fresh one.
        /// </summary>
        static async Task<string> Send(Func<HttpRequestMessage> request, CancellationToken cancelToken, int tries)
        {
            var handler = new HttpClientHandler();
            if (Proxy != null)
            {
                // The proxy's user name and password are always attached as credentials.
                handler.Proxy = new WebProxy(Proxy.Host, Proxy.Port) { Credentials = new NetworkCredential(Proxy.Username, Proxy.Password) };
                handler.UseProxy = true;
            }
            // Each call creates its own client and handler with a 60-second timeout for each try.
            using (var client = new HttpClient(handler) { Timeout = TimeSpan.FromSeconds(60) })
            {
                // Zero or negative tries still make one attempt. Cancellation stops the loop
                // before the next try.
                for (int i = 0; i < Math.Max(tries, 1) && !cancelToken.IsCancellationRequested; i++)
                {
                    try
                    {
                        // Timeouts, network errors and cancellation all throw here and are
                        // swallowed. The loop then tries again.
                        using (var response = await client.SendAsync(request(), cancelToken))
                        {
                            return await response.Content.ReadAsStringAsync();
                        }
                    }
                    catch
                    {
                    }
                }
                // Reached only when every try threw or cancellation was requested.
                return null;
            }
        }
    }
}
