/*
 * Handles soft key registration and lookup through Request.PostTrial, which posts to the trial
 * host without the user's name, password or soft key. Each method sends its fields plus the method
 * name and reads Message from the reply. A failed reply throws.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    public static class SoftKeys
    {
        public static async Task<string> CreateTrial(string email, string login, string password, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("email", email);
            parameters.Add("login", login);
            parameters.Add("password", password);

            var response = await Request.PostTrial("create_soft_key", parameters, cancelToken);
            // The reply's result text is returned as the new key string.
            return response.Message.ToString();
        }

        public static async Task<Entities.SoftKey> GetKeyInfo(string key, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("key", key);

            var response = await Request.PostTrial("get_key_info", parameters, cancelToken);
            return Entities.SoftKey.FromJson(Newtonsoft.Json.Linq.JObject.Parse(response.Message.ToString()));
        }

        public static async Task<bool> CheckKey(string key, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("key", key);

            var response = await Request.PostTrial("check_key", parameters, cancelToken);
            // The check is an exact text comparison, so any result other than "yes" returns false.
            return response.Message.ToString() == "yes";
        }
    }
}
