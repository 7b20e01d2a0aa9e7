/*
 * Wraps the server's goods-receipt ("coming") calls for one shop. The two readers send their
 * parameters through Request.Get, which throws on any failed response, and turn the returned JSON
 * array into Entities.Coming objects. AddComing posts a new coming through Request.Post and
 * returns nothing from the reply.
 */
using InventoryControl.Entities;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    public static class Coming
    {
        /// <summary>
        /// Both dates are turned into short strings by Service.Utils.DateToShortStr before sending,
        /// so only what that format keeps reaches the server as the period bounds.
        /// </summary>
        public static async Task<List<Entities.Coming>> GetComingsByPeriod(int shopID, DateTime dateFrom, DateTime dateTo,
            CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("date_from", Service.Utils.DateToShortStr(dateFrom));
            parameters.Add("date_to", Service.Utils.DateToShortStr(dateTo));
            parameters.Add("shop_id", shopID.ToString());

            var response = await Request.Get("get_comings_by_period", parameters, cancelToken);

            List<Entities.Coming> comings = new List<Entities.Coming>();
            // Message must hold a JSON array. Each element is handed to Entities.Coming.FromJson
            // in server order, and an empty array gives an empty list.
            var arr = JArray.Parse(response.Message.ToString());
            foreach (var item in arr)
            {
                comings.Add(Entities.Coming.FromJson(item));
            }
            return comings;
        }

        /// <summary>
        /// Sends only the shop id, so which day counts as today is decided by the server, not by
        /// the local clock.
        /// </summary>
        public static async Task<List<Entities.Coming>> GetTodayComings(int shopID, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("shop_id", shopID.ToString());

            var response = await Request.Get("get_today_comings", parameters, cancelToken);

            List<Entities.Coming> comings = new List<Entities.Coming>();
            var arr = JArray.Parse(response.Message.ToString());
            foreach (var item in arr)
            {
                comings.Add(Entities.Coming.FromJson(item));
            }
            return comings;
        }

        public static async Task AddComing(int shopID, int productID, Entities.Coming coming, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            // The whole coming object is serialized to JSON and sent as one form field, next to
            // the separate product and shop ids.
            parameters.Add("coming", JsonConvert.SerializeObject(coming));
            parameters.Add("product_id", productID.ToString());
            parameters.Add("shop_id", shopID.ToString());
            await Request.Post("add_coming", parameters, cancelToken);
        } 

     }
} 
