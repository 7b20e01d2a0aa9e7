using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Server;
using InventoryControl.Service;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;

namespace InventoryControl.Tools.Seller
{
    /// <summary>
    /// The shop's returns of today, and adding one: a product (chosen or scanned), the count, the
    /// client and a note. The sum paid back is the product's price less the client's discount.
    /// </summary>
    public partial class ReturnsSellerUserControl : UserControl
    {
        List<Product> ShopProducts = new List<Product>();
        List<Return> TodayReturns = new List<Return>();
        List<Discount> Discounts;
        bool isInitialized;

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
        /// Loads the shop's products (get_products) and today's returns (get_today_returns).
        /// </summary>
        public async Task Init(bool force)
        {
            BarcodeHandler.SetInputProductHandler(OnInputProduct);
            if (isInitialized && !force)
                return;

            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;
            try
            {
                ShopProducts = (await Products.GetProducts(Dashboards.Seller.ShopID)).OrderBy(p => p.Title).ToList();
                TodayReturns = await Returns.GetTodayReturns(Dashboards.Seller.ShopID);
            }
            catch (Exception ex)
            {
                loadErrorTextLabel.Text = ex.Message;
                waitPanel.Visibility = Visibility.Collapsed;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }
            productCB.ItemsSource = ShopProducts.Select(p => p.ToFullName() + " (" + p.BarCode + ")").ToList();
            RefreshGrid();
            isInitialized = true;
            waitPanel.Visibility = Visibility.Collapsed;
        }

        private void RefreshGrid()
        {
            returnsDataGrid.ItemsSource = TodayReturns;
            returnsDataGrid.Items.Refresh();
            totalCountTB.Text = TodayReturns.Sum(r => r.Count).ToString();
            totalPriceTB.Text = TodayReturns.Sum(r => r.PriceWithDiscount).ToPriceString() + " " + General.Currency;
        }

        /// <summary>
        /// A scan opens the panel with that product; scanning it again adds one to the count.
        /// </summary>
        private void OnInputProduct(string barcode)
        {
            if (!isInitialized)
                return;
            int index = ShopProducts.FindIndex(p => p.BarCode == barcode);
            if (index == -1)
            {
                MessageWindows.Stop("Товар с штрихкодом " + barcode + " не найден!");
            }
            else if (addEditPanel.Visibility == Visibility.Visible && productCB.SelectedIndex == index)
            {
                countNUD.Value = (countNUD.Value ?? 0) + 1;
            }
            else
            {
                ShowAddPanel(index);
            }
        }

        private void ShowAddPanel(int productIndex)
        {
            productCB.SelectedIndex = productIndex;
            countNUD.Value = 1;
            clientCB.SelectedIndex = 0;
            noteTB.Text = "";
            addEditPanel.Visibility = Visibility.Visible;
            // Focus off the text boxes, so a scanner's digits don't land in them.
            addEditBorder.Focus();
            Dashboards.Seller.DashboardWindow.SetOnEscapePressHandler(HideAddPanel);
        }

        private void HideAddPanel()
        {
            addEditPanel.Visibility = Visibility.Collapsed;
            Dashboards.Seller.DashboardWindow.UnsetOnEscapePressHandler();
        }

        private void addButton_Click(object sender, RoutedEventArgs e)
        {
            if (isInitialized)
                ShowAddPanel(-1);
        }

        private void cancelButton_Click(object sender, RoutedEventArgs e)
        {
            HideAddPanel();
        }

        private async void refreshButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        /// <summary>
        /// Sends the return (add_return) and shows it in today's list.
        /// </summary>
        private async void saveButton_Click(object sender, RoutedEventArgs e)
        {
            if (productCB.SelectedIndex == -1)
            {
                MessageWindows.Stop("Выберите товар!");
                return;
            }
            if (!countNUD.Value.HasValue)
            {
                MessageWindows.Stop("Укажите количество!");
                return;
            }
            Product product = ShopProducts[productCB.SelectedIndex];
            Discount discount = clientCB.SelectedIndex > 0 ? Discounts[clientCB.SelectedIndex - 1] : null;
            int count = (int)countNUD.Value.Value;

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
            try
            {
                await Returns.AddReturn(return_, Dashboards.Seller.ShopID);
            }
            catch (Exception ex)
            {
                MessageWindows.Stop(ex.Message);
                return;
            }
            TodayReturns.Insert(0, return_);
            RefreshGrid();
            HideAddPanel();
        }
    }
}
