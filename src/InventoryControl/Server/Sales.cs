/*
 * Sends completed sales to the server and reads sales reports for a shop. ExecuteLocalCacheSales
 * replays sales stored by SellerLocalCache one at a time, keeping the file in step with what is
 * still unsent. The report calls pass dates through Service.Utils.DateToShortStr and build entity
 * lists from the returned JSON.
 */
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Service;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    public static class Sales
    {
        /// <summary>
        /// The shop id comes from Seller.ShopID at call time, not from a parameter. The catch only
        /// rethrows, so any failure from Request.Post reaches the caller.
        /// </summary>
        public static async Task ExecuteSale(string transactionID, string clientID, List<SaleProduct> saleProducts, CancellationToken cancelToken = new CancellationToken())
        {
            try
            {
                var parameters = new Dictionary<string, string>();
                parameters.Add("sale_products", JsonConvert.SerializeObject(saleProducts));
                parameters.Add("client_id", clientID);
                parameters.Add("transaction_id", transactionID);
                parameters.Add("shop_id", Seller.ShopID.ToString());

                await Request.Post("execute_sale", parameters, cancelToken);
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// A null or empty cache does nothing. Each cached entry is one sale's product list and is
        /// posted without client or transaction ids. The loop stops at the first failure and
        /// rethrows, leaving that entry and all later ones in the file.
        /// </summary>
        public static async Task ExecuteLocalCacheSales(CancellationToken cancelToken)
        {
            var localCacheSales = SellerLocalCache.GetSales();
            if (localCacheSales != null && localCacheSales.Count > 0)
            {
                // Iterating over a copy lets the loop remove items from localCacheSales without
                // invalidating the enumerator.
                foreach (var sales in localCacheSales.ToList()) //Чтобы была копия
                {
                    // The entry is dropped and the file rewritten before the post. For three
                    // cached sales, after the first succeeds the file holds two.
                    localCacheSales.Remove(sales);
                    SellerLocalCache.WriteSales(localCacheSales);

                    Dictionary<string, string> parameters = new Dictionary<string, string>();
                    parameters.Add("sale_products", JsonConvert.SerializeObject(sales));
                    parameters.Add("shop_id", Seller.ShopID.ToString());

                    try
                    {
                        await Request.Post("execute_sale", parameters, cancelToken);
                    }
                    catch (Exception ex)
                    {
                        // On failure the sale goes back to index 0. Earlier entries are already
                        // removed, so it becomes first again and keeps its place ahead of the
                        // rest.
                        localCacheSales.Insert(0, sales);
                        SellerLocalCache.WriteSales(localCacheSales);

                        throw ex;
                    }
                }
                // Only reached when every post succeeded, so the emptied file is deleted instead
                // of being left holding an empty list.
                if(localCacheSales.Count == 0)
                {
                    SellerLocalCache.DeleteSales();
                }
            }
        }

        public static async Task<List<Entities.Sale>> GetSalesByPeriod(int shopID, DateTime dateFrom, DateTime dateTo,
            CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("date_from", Service.Utils.DateToShortStr(dateFrom));
            parameters.Add("date_to", Service.Utils.DateToShortStr(dateTo));
            parameters.Add("shop_id", shopID.ToString());

            var response = await Request.Get("get_sales_by_period", parameters, cancelToken);

            List<Entities.Sale> sales = new List<Entities.Sale>();
            var arr = JArray.Parse(response.Message.ToString());
            foreach (var item in arr)
            {
                sales.Add(Entities.Sale.FromJson(item));
            }
            return sales;
        }

        /// <summary>
        /// saleFilterIndex is sent as its decimal string, and its meaning is left to the server.
        /// The reply must be an object holding the arrays sales, returns and encashments and the
        /// three totals read below.
        /// </summary>
        public static async Task<TillTotalInfo> GetSalesTotalInfo(int shopID, DateTime dateFrom, DateTime dateTo, int saleFilterIndex = 0,
            CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("date_from", Service.Utils.DateToShortStr(dateFrom));
            parameters.Add("date_to", Service.Utils.DateToShortStr(dateTo));
            parameters.Add("shop_id", shopID.ToString());
            parameters.Add("sale_filter", saleFilterIndex.ToString());

            var response = await Request.Get("get_sales_total_info", parameters, cancelToken);

            TillTotalInfo info = new TillTotalInfo();
            info.Sales = new List<Entities.Sale>();
            info.Returns = new List<Entities.Return>();
            info.Encashments = new List<Encashment>();

            var arrSales = JArray.Parse(response.Message["sales"].ToString());
            foreach (var item in arrSales)
            {
                info.Sales.Add(Entities.Sale.FromJson(item));
            }

            var arrReturns = JArray.Parse(response.Message["returns"].ToString());
            foreach (var item in arrReturns)
            {
                info.Returns.Add(Entities.Return.FromJson(item));
            }

            var arrEncashments = JArray.Parse(response.Message["encashments"].ToString());
            foreach (var item in arrEncashments)
            {
                info.Encashments.Add(Encashment.FromJson(item));
            }

            // These fields are converted straight to decimal, so a missing or non-numeric value
            // throws instead of defaulting.
            info.TotalSalesPriceFrom1January = (decimal)response.Message["total_sales_price_from_1_january"];
            info.TotalCash = (decimal)response.Message["cash"];
            info.TodayCash = (decimal)response.Message["cash_today"];

            return info;
        }
    }
}
