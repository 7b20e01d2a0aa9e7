using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Server;
using System;
using System.Windows;

namespace InventoryControl
{
    /// <summary>
    /// The application and its shared resources (App.xaml).
    /// </summary>
    public partial class App : Application
    {
        /// <summary>
        /// The licence key of this installation. It goes with every client request, and the
        /// server refuses requests once its tariff has expired.
        /// </summary>
        public static string SoftKey;

        /// <summary>
        /// Start: "InventoryControl.exe login password". Logs in with the server and opens the
        /// dashboard for the role it names; on a tariff refusal shows TariffExpireNotificationWindow,
        /// on another refusal the server's message, and ends.
        /// The auth result is {role: "admin"|"printer"|"seller", options, currency, shop: Shop}.
        /// </summary>
        protected override async void OnStartup(StartupEventArgs e)
        {
            base.OnStartup(e);
            SoftKey = Printer.Config.Current.SoftKey;
            CurrentUser.Username = e.Args.Length > 0 ? e.Args[0] : "";
            CurrentUser.Password = e.Args.Length > 1 ? e.Args[1] : "";
            try
            {
                var response = await Users.Auth();
                if (!response.IsSuccess)
                {
                    if (response.IsTariffExpired)
                    {
                        // A tariff refusal shows the key's state; the program ends when that window closes.
                        new TariffExpireNotificationWindow().ShowDialog();
                        Shutdown();
                        return;
                    }
                    throw new Exception(response.ErrorString);
                }
                CurrentUser.Role = (string)response.Message["role"];
                CurrentUser.Options = (string)response.Message["options"] ?? "";
                General.Currency = (string)response.Message["currency"];
                Window dashboard;
                if (CurrentUser.Role == "seller")
                {
                    Seller.Shop = Shop.FromJson(response.Message["shop"]);
                    Seller.ShopID = Seller.Shop.ID;
                    dashboard = new SellerDashboardWindow();
                }
                else
                {
                    Admin.Shops = await Shops.GetShops();
                    Admin.PrinterUser = await Users.GetPrinterUser();
                    dashboard = new AdminDashboardWindow();
                }
                Printer.Config.Current.Login = CurrentUser.Username;
                Printer.Config.Current.Save();
                dashboard.Show();
            }
            catch (Exception ex)
            {
                MessageWindows.Stop(ex.Message);
                Shutdown();
            }
        }
    }
}
