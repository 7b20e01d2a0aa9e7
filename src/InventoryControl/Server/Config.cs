/*
 * Reads and writes the account's online settings through the authenticated server endpoints, and
 * exposes the local printer configuration under the same class. Writes serialize their argument
 * into one form field and post it. GetConfig parses the returned object with
 * ConfigOnline.FromJson.
 */
using InventoryControl.Entities;
using InventoryControl.Service;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    public static class Config
    {
        public static async Task SetCurrency(string currency, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("currency", currency);
            await Request.Post("set_currency", parameters, cancelToken);
        }

        public static async Task SetConfig(ConfigOnline config, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("config", JsonConvert.SerializeObject(config));
            await Request.Post("set_config", parameters, cancelToken);
        }

        /// <summary>
        /// Only forwards to Printer.Config.Current, so it reflects whatever that object holds at
        /// the moment it is read.
        /// </summary>
        public static Printer.Config Current => Printer.Config.Current;

        public static async Task<InventoryControl.Service.ConfigOnline> GetConfig(CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            // The dictionary starts empty, but Request.Get still appends the user, password, soft
            // key and method fields.
            var response = await Request.Get("get_config", parameters, cancelToken);
            return ConfigOnline.FromJson(JObject.Parse(response.Message.ToString()));
        }
    }
}
