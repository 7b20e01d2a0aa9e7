/*
 * Shows the shop's returns for today and records new ones through the SellerStockUserControl
 * steps, adding a client picker and a note to the add panel. The client list is built once from
 * the shop's discounts, sorted by name, with a no-client entry first. Each return stores the
 * amount paid back, computed with the till's GetLineTotal so it matches what a sale would charge.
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
    /// The shop's returns of today, and adding one: a product (chosen or scanned), the count, the
    /// client and a note. The sum paid back is the product's price less the client's discount.
    /// </summary>
    public partial class ReturnsSellerUserControl : SellerStockUserControl
    {
        List<Return> TodayReturns = new List<Return>();
        /// <summary>
        /// Same order as the client combo after its first entry, so combo index i maps to
        /// Discounts[i - 1].
        /// </summary>
        List<Discount> Discounts;

        public ReturnsSellerUserControl()
        {
            InitializeComponent();

            clientCB.Items.Add("Без клиента");
            Discounts = Dashboards.Seller.Shop.Discounts.OrderBy(d => d.ClientName).ToList();
            foreach (Discount discount in Discounts)
            {
                clientCB.Items.Add(discount.ClientName + " - " + discount.ToString());
            }
        }

        /// <summary>
        /// Today's returns (get_today_returns).
        /// </summary>
        protected override async Task LoadToday()
        {
            TodayReturns = await Returns.GetTodayReturns(Dashboards.Seller.ShopID);
        }

        protected override void RefreshGrid()
        {
            returnsDataGrid.ItemsSource = TodayReturns;
            returnsDataGrid.Items.Refresh();
            totalCountTB.Text = TodayReturns.Sum(r => r.Count).ToString();
            // PriceWithDiscount already holds the whole line's amount, so it is summed without
            // multiplying by Count.
            totalPriceTB.Text = TodayReturns.Sum(r => r.PriceWithDiscount).ToPriceString() + " " + General.Currency;
        }

        protected override void ResetAddPanel()
        {
            // Back to the no-client entry, as ShowAddPanel does on each opening.
            clientCB.SelectedIndex = 0;
            noteTB.Text = "";
        }

        /// <summary>
        /// Sends the return (add_return).
        /// </summary>
        protected override async Task Add(Product product, int count)
        {
            // Index 0 (or -1 with nothing selected) means no discount and leaves the client fields
            // null. A NoDiscount product is paid back at full price even with a client picked,
            // though the client is still recorded. For example, 2 pieces at 100 with a 10 percent
            // discount give 180.
            Discount discount = clientCB.SelectedIndex > 0 ? Discounts[clientCB.SelectedIndex - 1] : null;
            var return_ = new Return
            {
                BarCode = product.BarCode,
                Title = product.Title,
                Model = product.Model,
                Color = product.Color,
                Size = product.Size,
                Count = count,
                PriceWithDiscount = SkladSellerUserControl.GetLineTotal(new SaleProduct { Product = product, Count = count, Discount = product.NoDiscount ? null : discount }),
                Date = DateTime.Now,
                Note = noteTB.Text.Trim(),
                ClientID = discount?.ClientID,
                ClientName = discount?.ClientName
            };
            await Returns.AddReturn(return_, Dashboards.Seller.ShopID);
            TodayReturns.Insert(0, return_);
        }
    }
}
