using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Service;
using InventoryControl.Tools.Seller;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;

namespace InventoryControl.Tools.Admin
{
    /// <summary>
    /// The admin's write-offs: those of one shop or of every shop, for a period or for all time.
    /// </summary>
    public partial class DecomissionsAdministratorUserControl : UserControl
    {
        // null means every shop.
        Shop SelectedShop;
        // Raised by each load; a load that finds it raised again was overtaken and shows nothing.
        int loadVersion = 0;

        public DecomissionsAdministratorUserControl()
        {
            InitializeComponent();

            DateTime now = DateTime.Now;
            dateFromDTP.SelectedDate = now.Date;
            dateToDTP.SelectedDate = now.Date.AddDays(1).AddSeconds(-1);
        }

        /// <summary>
        /// Fills the shop combo ("Все магазины" first); selecting an entry loads its write-offs.
        /// </summary>
        public void RefreshShopsList()
        {
            shopCB.Items.Clear();
            shopCB.Items.Add("Все магазины");
            foreach (Shop shop in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(shop.Name);
            }
            shopCB.SelectedIndex = 0;
        }

        /// <summary>
        /// Loads the write-offs of the period (get_decommissions) for each shop in turn; a failure
        /// in any shop shows the error panel.
        /// </summary>
        private async Task Init()
        {
            BarcodeHandler.SetInputProductHandler(null);
            int version = ++loadVersion;
            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;

            DateTime dateFrom = DateTime.MinValue;
            DateTime dateTo = DateTime.MaxValue;
            if (allTimeCB.IsChecked != true)
            {
                dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
            }

            var shops = SelectedShop != null ? new List<Shop> { SelectedShop } : Dashboards.Admin.Shops;
            var decommissions = new List<Decommission>();
            foreach (Shop shop in shops)
            {
                waitLabel.Text = $"Загрузка данных магазина '{shop.Name}'";
                try
                {
                    decommissions.AddRange(await Server.Decomissions.GetDecomissions(shop.ID, dateFrom, dateTo));
                }
                catch (Exception ex)
                {
                    if (version != loadVersion)
                        return;
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }
            }
            if (version != loadVersion)
                return;

            decomissionsDataGrid.ItemsSource = decommissions.OrderByDescending(d => d.Date).ToList();
            totalCountTB.Text = decommissions.Sum(d => d.Count).ToString();
            totalPriceTB.Text = decommissions.Sum(d => d.Price * d.Count).ToPriceString() + " " + General.Currency;
            waitPanel.Visibility = Visibility.Collapsed;
        }

        private async void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (shopCB.SelectedIndex == -1)
                return;
            SelectedShop = shopCB.SelectedIndex == 0 ? null : Dashboards.Admin.Shops[shopCB.SelectedIndex - 1];
            await Init();
        }

        private async void allTimeCB_Changed(object sender, RoutedEventArgs e)
        {
            await Init();
        }

        private async void showButton_Click(object sender, RoutedEventArgs e)
        {
            await Init();
        }
    }
}
