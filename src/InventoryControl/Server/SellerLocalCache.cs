/*
 * Keeps per-key, per-shop JSON files under an OfflineTransactions folder next to the application:
 * the last fetched product list and a queue of unsent sales. Writes create the folder and silently
 * ignore any error. Reads return null when the file is missing or can't be parsed. Products and
 * Sales read and write these files.
 */
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using Newtonsoft.Json;
using System;
using System.IO;
using System.Text;

namespace InventoryControl.Server
{
    public class SellerLocalCache
    {
        /// <summary>
        /// Built once from the application base directory. WriteProducts and WriteSales create the
        /// folder if needed.
        /// </summary>
        static readonly string Folder = AppDomain.CurrentDomain.BaseDirectory + "\\OfflineTransactions\\";

        public static void WriteProducts(System.Collections.Generic.List<Product> products)
        {
            try
            {
                Directory.CreateDirectory(Folder);
                File.WriteAllText(Folder + "products_" + GetPrefix() + ".txt", JsonConvert.SerializeObject(products), Encoding.UTF8);
            }
            catch { }
        }

        /// <summary>
        /// Returns null on any failure, which callers must treat the same as no cache.
        /// </summary>
        public static System.Collections.Generic.List<Product> GetProducts()
        {
            try
            {
                return JsonConvert.DeserializeObject<System.Collections.Generic.List<Product>>(File.ReadAllText(Folder + "products_" + GetPrefix() + ".txt", Encoding.UTF8));
            }
            catch
            {
                return null;
            }
        }

        public static System.Collections.Generic.List<System.Collections.Generic.List<SaleProduct>> GetSales()
        {
            try
            {
                return JsonConvert.DeserializeObject<System.Collections.Generic.List<System.Collections.Generic.List<SaleProduct>>>(File.ReadAllText(Folder + "sales_" + GetPrefix() + ".txt", Encoding.UTF8));
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// Overwrites the whole file with the given list each time. Callers pass the complete
        /// remaining queue, not a single sale.
        /// </summary>
        public static void WriteSales(System.Collections.Generic.List<System.Collections.Generic.List<SaleProduct>> sales)
        {
            try
            {
                Directory.CreateDirectory(Folder);
                File.WriteAllText(Folder + "sales_" + GetPrefix() + ".txt", JsonConvert.SerializeObject(sales), Encoding.UTF8);
            }
            catch { }
        }

        public static void DeleteSales()
        {
            try
            {
                File.Delete(Folder + "sales_" + GetPrefix() + ".txt");
            }
            catch { }
        }

        /// <summary>
        /// App.SoftKey and Seller.ShopID are read on every call, so changing the current shop
        /// switches to a different pair of files. For key K and shop 7 the files are
        /// products_K_7.txt and sales_K_7.txt.
        /// </summary>
        private static string GetPrefix()
        {
            return App.SoftKey + "_" + Seller.ShopID.ToString();
        }
    }
}
