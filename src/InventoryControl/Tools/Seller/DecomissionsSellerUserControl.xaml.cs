/*
 * Shows the shop's write-offs for today and records new ones by filling in the steps that
 * SellerStockUserControl drives. LoadToday replaces the list from the server. RefreshGrid binds
 * the list and recomputes the totals. Add posts one write-off built from the chosen product, and
 * the base save handler then calls RefreshGrid to show it.
 */
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Server;
using InventoryControl.Service;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace InventoryControl.Tools.Seller
{
    /// <summary>
    /// The shop's write-offs of today, and adding one: a product (chosen or scanned) and the count.
    /// </summary>
    public partial class DecomissionsSellerUserControl : SellerStockUserControl
    {
        /// <summary>
        /// Replaced as a whole by LoadToday; Add puts each new line at the front.
        /// </summary>
        List<Decommission> TodayDecommissions = new List<Decommission>();

        public DecomissionsSellerUserControl()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Today's write-offs (get_today_decommissions).
        /// </summary>
        protected override async Task LoadToday()
        {
            TodayDecommissions = await Decomissions.GetTodayDecomissions(Dashboards.Seller.ShopID);
        }

        protected override void RefreshGrid()
        {
            decomissionsDataGrid.ItemsSource = TodayDecommissions;
            decomissionsDataGrid.Items.Refresh();
            totalCountTB.Text = TodayDecommissions.Sum(d => d.Count).ToString();
            // Price is per piece, so each line is weighted by its count: lines of 3 at 10.00 and 1
            // at 5.00 give 35.00.
            totalPriceTB.Text = TodayDecommissions.Sum(d => d.Price * d.Count).ToPriceString() + " " + General.Currency;
        }

        /// <summary>
        /// Sends the write-off (add_decommission).
        /// </summary>
        protected override async Task Add(Product product, int count)
        {
            var decommission = new Decommission
            {
                BarCode = product.BarCode,
                Title = product.Title,
                Model = product.Model,
                Color = product.Color,
                Size = product.Size,
                Count = count,
                Price = product.Price,
                Date = DateTime.Now
            };
            await Decomissions.AddDecommission(decommission, Dashboards.Seller.ShopID);
            // Reached only if AddDecommission returns without throwing. Otherwise the base save
            // handler shows the error and the list stays unchanged.
            TodayDecommissions.Insert(0, decommission);
        }
    }
}
