/*
 * Fetches and changes a shop's products on the server. GetProducts is the only call here with an
 * offline path: a successful fetch is written to SellerLocalCache, and a later connection failure
 * is answered from that cached copy. The count methods post a product id, shop id and count.
 * AddProduct writes the server-assigned id back into the passed object.
 */
using InventoryControl.Entities;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    public static class Products
    {
        /// <summary>
        /// On success the list is rebuilt from the reply and cached. On failure it returns the
        /// cached list or rethrows.
        /// </summary>
        public static async Task<List<Product>> GetProducts(int shopID, CancellationToken cancelToken = new CancellationToken())
        {
            Response response = null;

            try
            {
                var parameters = new Dictionary<string, string>();
                parameters.Add("shop_id", shopID.ToString());
                response = await Request.Get("get_products", parameters, cancelToken);
            }
            catch (Exception ex)
            {
                // The message is compared as exact text with the connection-failure string that
                // Request.ReturnResponse puts in Response.ErrorConnection, which Request.Get
                // rethrows as the exception message. Cancellation, server "fail" replies and
                // malformed replies carry other texts, so they are rethrown and never fall back to
                // the cache.
                if (ex.Message == "Не удалось соединиться с сервером")
                {
                    // GetProducts on the cache returns null when the file is missing or
                    // unreadable, and in that case the original connection exception is thrown
                    // again.
                    var localProducts = SellerLocalCache.GetProducts();
                    if (localProducts != null)
                    {
                        return localProducts;
                    }
                    else
                    {
                        throw ex;
                    }
                }
                else
                {
                    throw ex;
                }
            }

            // JSON parsing here is outside the try block, so a malformed product array throws to
            // the caller instead of falling back to the cache.
            var products = new List<Product>();
            var arr = Newtonsoft.Json.Linq.JArray.Parse(response.Message.ToString());
            foreach (var item in arr)
            {
                var product = Product.FromJson(item);
                // ShopID and IsVisible are set on every product before caching. The cached copy,
                // and any later offline read of it, therefore carries the requested shop id and
                // visibility true.
                product.ShopID = shopID;
                product.IsVisible = true;
                products.Add(product);
            }
            // Writing the cache swallows its own errors, so a disk failure here does not fail the
            // fetch.
            SellerLocalCache.WriteProducts(products);
            return products;
        }

        public static async Task<Product> GetProductByBarCode(int shopID, string barcode, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("barcode", barcode);
            parameters.Add("shop_id", shopID.ToString());
            var response = await Request.Get("get_product_by_barcode", parameters, cancelToken);
            // Message must be a single JSON object for this parse to succeed.
            return Product.FromJson(Newtonsoft.Json.Linq.JObject.Parse(response.Message.ToString()));
        }

        public static async Task AddProduct(Product product, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("product", JsonConvert.SerializeObject(product));
            // The shop id comes from the product itself, so ShopID must be set before calling.
            parameters.Add("shop_id", product.ShopID.ToString());
            var response = await Request.Post("add_product", parameters, cancelToken);
            // The server's result for add_product is read as the new id, and the caller's product
            // object is changed in place.
            product.ID = (int)response.Message;
        }

        public static async Task EditProduct(Product product, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("product", JsonConvert.SerializeObject(product));
            parameters.Add("shop_id", product.ShopID.ToString());
            await Request.Post("edit_product", parameters, cancelToken);
        }

        public static async Task DeleteProduct(int productID, int shopID, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("product_id", productID.ToString());
            parameters.Add("shop_id", shopID.ToString());
            await Request.Post("delete_product", parameters, cancelToken);
        }

        /// <summary>
        /// The three count methods differ only in the method name sent. The count goes as its
        /// decimal string, and any sign or bounds are left to the server.
        /// </summary>
        public static async Task IncreaseInitialCount(int productID, int shopID, int count, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("product_id", productID.ToString());
            parameters.Add("shop_id", shopID.ToString());
            parameters.Add("count", count.ToString());
            await Request.Post("increase_initial_count", parameters, cancelToken);
        }

        public static async Task IncreaseComingCount(int productID, int shopID, int count, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("product_id", productID.ToString());
            parameters.Add("shop_id", shopID.ToString());
            parameters.Add("count", count.ToString());
            await Request.Post("increase_coming_count", parameters, cancelToken);
        }

        public static async Task DecreaseCurrentCount(int productID, int shopID, int count, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("product_id", productID.ToString());
            parameters.Add("shop_id", shopID.ToString());
            parameters.Add("count", count.ToString());
            await Request.Post("decrease_current_count", parameters, cancelToken);
        }
    }
}
