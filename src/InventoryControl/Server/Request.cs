/*
 * Builds and sends every call to the server and turns raw replies into Response objects. Get and
 * Post add the signed-in user's name, password, the soft key and the method name to the caller's
 * parameters and target ClientHost. PostTrial targets TrialHost without credentials, and
 * GetAlternate sends only the caller's parameters to any host. Every path funnels the reply text
 * through ReturnResponse, and all but Get for "auth" throw an Exception whose message is the
 * Response's ErrorString when the result is not a success.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;
using xNet;
using Newtonsoft;
using System.Net.Http;
using InventoryControl.Dashboards;

namespace InventoryControl.Server
{
    public static class Request
    {
        /// <summary>
        /// Starts at DateTime.MaxValue and is set to the current local time by each Get and Post
        /// call. PostTrial and GetAlternate leave it unchanged.
        /// </summary>
        public static DateTime LastRequestTime = DateTime.MaxValue;

        /// <summary>
        /// These URLs are computed on every read from Printer.Config.Current.Server, so a changed
        /// server setting takes effect on the next request. The base is expected to end so that
        /// plain concatenation forms a path.
        /// </summary>
        public static string UpdateDownloadLink => Printer.Config.Current.Server + "files/update.zip";
        public static string UpdateHost => Printer.Config.Current.Server + "utils/";
        public static string ClientHost => Printer.Config.Current.Server + "client/";
        public static string TrialHost => Printer.Config.Current.Server + "trial/";

        /// <summary>
        /// Maps a reply to a result code: 0 success, 1 fail with error_code "tariff_expired", 2 any
        /// other fail or no reply at all (null, flagged as a connection error), 3 cancelled, 4
        /// malformed. Cancellation is checked first, so a request cancelled after the reply arrived
        /// still yields code 3.
        /// </summary>
        private static Response ReturnResponse(string str, CancellationToken cancelToken)
        {
            if (cancelToken.IsCancellationRequested)
            {
                return Response.Error(3, "Действие отменено");
            }

            if(str == null)
            {
                return Response.ErrorConnection(2, "Не удалось соединиться с сервером");
            }

            try
            {
                var json = Newtonsoft.Json.Linq.JObject.Parse(str);
                if (json["status"] == null)
                {
                    throw new Exception();
                }
                string status = json["status"].ToString();

                // A status of "ok" without a result field is not a success. It falls through to
                // the final throw and becomes code 4.
                if (status == "ok" && json["result"] != null)
                {
                    return Response.Success(json["result"]);
                }

                if (status == "fail")
                {
                    if (json["error_msg"] == null)
                    {
                        throw new Exception();
                    }

                    int errorCode = 2;

                    // Only this exact error_code text produces code 1. A fail reply with any other
                    // or missing error_code gets code 2, and error_msg becomes the error text.
                    if (json["error_code"] != null && json["error_code"].ToString() == "tariff_expired")
                    {
                        errorCode = 1;
                    }

                    return Response.Error(errorCode, json["error_msg"].ToString());
                }

                throw new Exception();
            }
            catch
            {
                // Every throw inside the try lands here, including JSON parse errors. The raw
                // reply text is appended to the message, for example an HTML error page becomes
                // part of the exception text.
                return Response.Error(4, "Неверный ответ от сервера: " + str);
            }
        }

        /// <summary>
        /// Unlike Get, no credentials, soft key or method are added, and LastRequestTime is not
        /// touched. The host is used as given.
        /// </summary>
        public async static Task<Response> GetAlternate(string host, Dictionary<string, string> parameters, CancellationToken cancelToken = new CancellationToken())
        {
            RequestParams req_params = new RequestParams();
            foreach (var parameter in parameters)
            {
                req_params.Add(new KeyValuePair<string, string>(parameter.Key, parameter.Value));
            }
            
            var response = ReturnResponse(await InventoryControl.Service.Web.Get(host, req_params, cancelToken, 1), cancelToken);
            if (!response.IsSuccess)
            {
                throw new Exception(response.ErrorString);
            }
            return response;
        }

        public async static Task<Response> Get(string method, Dictionary<string, string> parameters, CancellationToken cancelToken = new CancellationToken())
        {
            LastRequestTime = DateTime.Now;

            RequestParams req_params = new RequestParams();
            foreach (var parameter in parameters)
            {
                req_params.Add(new KeyValuePair<string, string>(parameter.Key, parameter.Value));
            }
            // Credentials, soft key and method are added after the caller's pairs. A caller's own
            // "u", "p", "softkey" or "method" entry would therefore sit alongside these rather
            // than replace them.
            req_params.Add(new KeyValuePair<string, string>("u", CurrentUser.Username));
            req_params.Add(new KeyValuePair<string, string>("p", CurrentUser.Password));
            req_params.Add(new KeyValuePair<string, string>("softkey", App.SoftKey));
            req_params.Add(new KeyValuePair<string, string>("method", method));
            var response = ReturnResponse(await InventoryControl.Service.Web.Get(ClientHost, req_params, cancelToken, 1), cancelToken);
            if (!response.IsSuccess)
            {
                // A failed auth reply is returned rather than thrown, so the caller can inspect
                // IsTariffExpired or IsConnectionError. Every other method name throws.
                if (method == "auth")
                {
                    return response;
                }

                throw new Exception(response.ErrorString);
            }
            return response;
        }

        public async static Task<Response> Get(string method, CancellationToken cancelToken = new CancellationToken())
        {
            return await Get(method, new Dictionary<string, string>(), cancelToken);
        }

        public async static Task<Response> Post(string method, Dictionary<string, string> parameters, CancellationToken cancelToken = new CancellationToken())
        {
            LastRequestTime = DateTime.Now;

            // Builds a form body by string concatenation. Values are URL-encoded, keys are not.
            // For {"shop_id":"5"} and method "delete_shop" the body is
            // "shop_id=5&u=…&p=…&softkey=…&method=delete_shop", with method last and no trailing
            // ampersand.
            string postData = "";
            foreach(var parameter in parameters)
            {
                postData += parameter.Key + "=" + Http.UrlEncode(parameter.Value) + "&";
            }
            postData += "u=" + Http.UrlEncode(CurrentUser.Username) + "&";
            postData += "p=" + Http.UrlEncode(CurrentUser.Password) + "&";
            postData += "softkey=" + Http.UrlEncode(App.SoftKey) + "&";
            postData += "method=" + Http.UrlEncode(method);
            var response = ReturnResponse(await InventoryControl.Service.Web.Post(ClientHost, postData, cancelToken, 1), cancelToken);
            if (!response.IsSuccess)
            {
                throw new Exception(response.ErrorString);
            }
            return response;
        }

        /// <summary>
        /// Same body format as Post, but only the caller's pairs and the method are sent, to
        /// TrialHost, and LastRequestTime is left as it was.
        /// </summary>
        public async static Task<Response> PostTrial(string method, Dictionary<string, string> parameters, CancellationToken cancelToken = new CancellationToken())
        {
            string postData = "";
            foreach (var parameter in parameters)
            {
                postData += parameter.Key + "=" + Http.UrlEncode(parameter.Value) + "&";
            }
            postData += "method=" + Http.UrlEncode(method);
            var response = ReturnResponse(await InventoryControl.Service.Web.Post(TrialHost, postData, cancelToken, 1), cancelToken);
            if (!response.IsSuccess)
            {
                throw new Exception(response.ErrorString);
            }
            return response;
        }

        public async static Task<Response> Post(string method, CancellationToken cancelToken = new CancellationToken())
        {
            return await Post(method, new Dictionary<string, string>() , cancelToken);
        }
    }
}
