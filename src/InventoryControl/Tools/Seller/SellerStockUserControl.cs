using InventoryControl.Entities;
using InventoryControl.Server;
using MahApps.Metro.Controls;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;

namespace InventoryControl.Tools.Seller
{
    /// <summary>
    /// What the seller's arrivals, write-offs and returns screens share: the shop's products, today's
    /// list, and the add panel where a product is chosen or scanned and its count given. Each screen's
    /// XAML names its parts productCB, countNUD, addEditPanel, addEditBorder, waitPanel,
    /// loadErrorPanel and loadErrorTextLabel.
    /// </summary>
    public abstract class SellerStockUserControl : UserControl
    {
        List<Product> ShopProducts = new List<Product>();
        bool isInitialized;

        ComboBox ProductCB => (ComboBox)FindName("productCB");
        NumericUpDown CountNUD => (NumericUpDown)FindName("countNUD");
        UIElement AddEditPanel => (UIElement)FindName("addEditPanel");

        /// <summary>Loads today's list from the server.</summary>
        protected abstract Task LoadToday();

        /// <summary>Shows today's list and its totals.</summary>
        protected abstract void RefreshGrid();

        /// <summary>Sends a new line for the product to the server and puts it first in today's list.</summary>
        protected abstract Task Add(Product product, int count);

        /// <summary>Clears the add panel's own fields, if it has any beyond product and count.</summary>
        protected virtual void ResetAddPanel() { }

        /// <summary>
        /// Loads the shop's products (get_products) and today's list.
        /// </summary>
        public async Task Init(bool force)
        {
            BarcodeHandler.SetInputProductHandler(OnInputProduct);
            if (isInitialized && !force)
                return;

            var waitPanel = (UIElement)FindName("waitPanel");
            var loadErrorPanel = (UIElement)FindName("loadErrorPanel");
            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;
            try
            {
                ShopProducts = (await Products.GetProducts(Dashboards.Seller.ShopID)).OrderBy(p => p.Title).ToList();
                await LoadToday();
            }
            catch (Exception ex)
            {
                ((TextBlock)FindName("loadErrorTextLabel")).Text = ex.Message;
                waitPanel.Visibility = Visibility.Collapsed;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }
            ProductCB.ItemsSource = ShopProducts.Select(p => p.ToFullName() + " (" + p.BarCode + ")").ToList();
            RefreshGrid();
            isInitialized = true;
            waitPanel.Visibility = Visibility.Collapsed;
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
            else if (AddEditPanel.Visibility == Visibility.Visible && ProductCB.SelectedIndex == index)
            {
                CountNUD.Value = (CountNUD.Value ?? 0) + 1;
            }
            else
            {
                ShowAddPanel(index);
            }
        }

        private void ShowAddPanel(int productIndex)
        {
            ProductCB.SelectedIndex = productIndex;
            CountNUD.Value = 1;
            ResetAddPanel();
            AddEditPanel.Visibility = Visibility.Visible;
            // Focus off the text boxes, so a scanner's digits don't land in them.
            ((UIElement)FindName("addEditBorder")).Focus();
            Dashboards.Seller.DashboardWindow.SetOnEscapePressHandler(HideAddPanel);
        }

        private void HideAddPanel()
        {
            AddEditPanel.Visibility = Visibility.Collapsed;
            Dashboards.Seller.DashboardWindow.UnsetOnEscapePressHandler();
        }

        protected void addButton_Click(object sender, RoutedEventArgs e)
        {
            if (isInitialized)
                ShowAddPanel(-1);
        }

        protected void cancelButton_Click(object sender, RoutedEventArgs e)
        {
            HideAddPanel();
        }

        protected async void refreshButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        /// <summary>
        /// Sends the new line and shows it in today's list.
        /// </summary>
        protected async void saveButton_Click(object sender, RoutedEventArgs e)
        {
            if (ProductCB.SelectedIndex == -1)
            {
                MessageWindows.Stop("Выберите товар!");
                return;
            }
            if (!CountNUD.Value.HasValue)
            {
                MessageWindows.Stop("Укажите количество!");
                return;
            }
            Product product = ShopProducts[ProductCB.SelectedIndex];
            int count = (int)CountNUD.Value.Value;
            try
            {
                await Add(product, count);
            }
            catch (Exception ex)
            {
                MessageWindows.Stop(ex.Message);
                return;
            }
            RefreshGrid();
            HideAddPanel();
        }
    }
}
