using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Service;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace InventoryControl.Tools.Seller
{
    /// <summary>
    /// The shop's arrivals of today, and adding one: a product (chosen or scanned) and the count.
    /// </summary>
    public partial class PrihodSellerUserControl : SellerStockUserControl
    {
        List<Entities.Coming> TodayComings = new List<Entities.Coming>();

        public PrihodSellerUserControl()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Today's arrivals (get_today_comings).
        /// </summary>
        protected override async Task LoadToday()
        {
            TodayComings = await Server.Coming.GetTodayComings(Dashboards.Seller.ShopID);
        }

        protected override void RefreshGrid()
        {
            comingsDataGrid.ItemsSource = TodayComings;
            comingsDataGrid.Items.Refresh();
            totalCountTB.Text = TodayComings.Sum(c => c.Count).ToString();
            totalPriceTB.Text = TodayComings.Sum(c => c.Price * c.Count).ToPriceString() + " " + General.Currency;
        }

        /// <summary>
        /// Sends the arrival (add_coming).
        /// </summary>
        protected override async Task Add(Product product, int count)
        {
            // FullName fills Title, Model, Size and Color.
            var coming = new Entities.Coming
            {
                BarCode = product.BarCode,
                FullName = product.ToFullName(),
                Count = count,
                Price = product.Price,
                Date = DateTime.Now
            };
            await Server.Coming.AddComing(Dashboards.Seller.ShopID, product.ID, coming);
            TodayComings.Insert(0, coming);
        }
    }
}
