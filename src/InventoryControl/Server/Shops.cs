/*
 * Manages shops and their discounts on the server through the authenticated Request calls. Shop
 * and discount objects are serialized whole into form fields. AddShop stores the server-assigned
 * id in the passed shop, and GetShops builds Shop objects from the returned array.
 */
using InventoryControl.Entities;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    public static class Shops
    {
        public static async Task<List<Shop>> GetShops(CancellationToken cancelToken = new CancellationToken())
        {
            // Uses the Get overload without parameters, which sends only credentials, soft key and
            // method.
            var response = await Request.Get("get_shops", cancelToken);

            List<Shop> shops = new List<Shop>();
            var arr = Newtonsoft.Json.Linq.JArray.Parse(response.Message.ToString());
            foreach (var item in arr)
            {
                shops.Add(Shop.FromJson(item));
            }
            return shops;
        }

        public static async Task AddShop(Shop shop, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("shop", JsonConvert.SerializeObject(shop));
            var response = await Request.Post("add_shop", parameters, cancelToken);
            // The reply's result is cast to int as the new id and written into the caller's
            // object.
            shop.ID = (int)response.Message;
        }

        public static async Task EditShop(Shop shop, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("shop", JsonConvert.SerializeObject(shop));
            await Request.Post("edit_shop", parameters, cancelToken);
        }

        /// <summary>
        /// Only the id is sent, so the shop object needs no other fields for deletion.
        /// </summary>
        public static async Task DeleteShop(int shopID, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("shop_id", shopID.ToString());
            await Request.Post("delete_shop", parameters, cancelToken);
        }

        /// <summary>
        /// The discount calls send the full serialized shop alongside the discount rather than just
        /// its id. Both objects must serialize cleanly for the call to be made.
        /// </summary>
        public static async Task AddDiscount(Shop shop, Discount discount, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("shop", JsonConvert.SerializeObject(shop));
            parameters.Add("discount", JsonConvert.SerializeObject(discount));
            await Request.Post("add_discount", parameters, cancelToken);
        }

        public static async Task EditDiscount(Shop shop, Discount discount, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("shop", JsonConvert.SerializeObject(shop));
            parameters.Add("discount", JsonConvert.SerializeObject(discount));
            await Request.Post("edit_discount", parameters, cancelToken);
        }

        public static async Task DeleteDiscount(Shop shop, Discount discount, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("shop", JsonConvert.SerializeObject(shop));
            parameters.Add("discount", JsonConvert.SerializeObject(discount));
            await Request.Post("delete_discount", parameters, cancelToken);
        }
    }
}
