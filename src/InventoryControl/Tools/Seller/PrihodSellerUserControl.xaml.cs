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
    /// The shop's arrivals of today, and adding one: a product (chosen or scanned) and the count.
    /// </summary>
    public partial class PrihodSellerUserControl : UserControl
    {
        List<Product> ShopProducts = new List<Product>();
        List<Entities.Coming> TodayComings = new List<Entities.Coming>();
        bool isInitialized;

        public PrihodSellerUserControl()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Loads the shop's products (get_products) and today's arrivals (get_today_comings).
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
                TodayComings = await Server.Coming.GetTodayComings(Dashboards.Seller.ShopID);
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
            comingsDataGrid.ItemsSource = TodayComings;
            comingsDataGrid.Items.Refresh();
            totalCountTB.Text = TodayComings.Sum(c => c.Count).ToString();
            totalPriceTB.Text = TodayComings.Sum(c => c.Price * c.Count).ToPriceString() + " " + General.Currency;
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
        /// Sends the arrival (add_coming) and shows it in today's list.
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
            // FullName fills Title, Model, Size and Color.
            var coming = new Entities.Coming
            {
                BarCode = product.BarCode,
                FullName = product.ToFullName(),
                Count = (int)countNUD.Value.Value,
                Price = product.Price,
                Date = DateTime.Now
            };
            try
            {
                await Server.Coming.AddComing(Dashboards.Seller.ShopID, product.ID, coming);
            }
            catch (Exception ex)
            {
                MessageWindows.Stop(ex.Message);
                return;
            }
            TodayComings.Insert(0, coming);
            RefreshGrid();
            HideAddPanel();
        }
    }
}
