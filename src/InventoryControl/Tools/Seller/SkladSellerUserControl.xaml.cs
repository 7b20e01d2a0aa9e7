using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Server;
using InventoryControl.Service;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Threading;

namespace InventoryControl.Tools.Seller
{
    /// <summary>
    /// The till: the shop's products, the sale being made (a scanned or double-clicked product goes
    /// into it) and the client whose discount applies. A sale that can't reach the server is queued
    /// in SellerLocalCache and sent once a minute until it goes through.
    /// </summary>
    public partial class SkladSellerUserControl : UserControl
    {
        // The sale being made; the dashboard makes a new control on every visit, so it is kept here
        // and survives a look at another tab.
        static readonly TempSellData TempData = new TempSellData { Products = new List<SaleProduct>() };

        SynchronizedObservableCollection<Product> ShopProducts = new SynchronizedObservableCollection<Product>();
        ICollectionView ProductsItemslist;
        List<Discount> Discounts;
        bool isInitialized;
        readonly DispatcherTimer updateTimer = new DispatcherTimer { Interval = TimeSpan.FromMinutes(1) };

        public SkladSellerUserControl()
        {
            InitializeComponent();

            var source = new CollectionViewSource { Source = ShopProducts };
            source.Filter += (s, e) => e.Accepted = ((Product)e.Item).IsVisible;
            ProductsItemslist = source.View;
            productsDataGrid.ItemsSource = ProductsItemslist;
            saleDataGrid.ItemsSource = TempData.Products;

            clientCB.Items.Add("Без скидки");
            Discounts = Dashboards.Seller.Shop.Discounts.OrderBy(d => d.ClientName).ToList();
            foreach (Discount discount in Discounts)
            {
                clientCB.Items.Add(discount.ClientName + " - " + discount.ToString());
            }
            clientCB.SelectedIndex = TempData.ClientIndex < clientCB.Items.Count ? TempData.ClientIndex : 0;

            updateTimer.Tick += async (s, e) => await SendOfflineSales();
        }

        /// <summary>
        /// Loads the products (once, unless forced) and puts the given product, if any, into the
        /// sale; the till's "sell selected product" button passes its barcode.
        /// </summary>
        public async Task Init(bool force, string barcode)
        {
            BarcodeHandler.SetInputProductHandler(OnInputProduct);
            updateTimer.Start();
            if (!isInitialized || force)
            {
                loadErrorPanel.Visibility = Visibility.Collapsed;
                waitLabel.Text = "Загрузка товаров";
                waitPanel.Visibility = Visibility.Visible;
                await SendOfflineSales();

                List<Product> products;
                try
                {
                    // Without a connection this returns the products cached on the last load.
                    products = await Products.GetProducts(Dashboards.Seller.ShopID);
                }
                catch (Exception ex)
                {
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }
                ShopProducts.Clear();
                foreach (Product product in products.OrderBy(p => p.Title))
                {
                    ShopProducts.Add(product);
                }
                Filter();
                isInitialized = true;
                waitPanel.Visibility = Visibility.Collapsed;
            }

            RefreshSale();
            if (!string.IsNullOrEmpty(barcode))
            {
                OnInputProduct(barcode);
            }
        }

        public void StopRealTimeUpdating()
        {
            updateTimer.Stop();
        }

        /// <summary>
        /// What the client pays for one line of the sale: a percent discount takes that share off
        /// the price, a discount in money takes that amount off each piece (not below zero).
        /// </summary>
        public static decimal GetLineTotal(SaleProduct line)
        {
            decimal price = line.Product.Price;
            if (line.Discount != null)
            {
                price -= line.Discount.Type == DiscountType.Percent
                    ? price * line.Discount.Value / 100
                    : Math.Min(line.Discount.Value, price);
            }
            return price * line.Count;
        }

        /// <summary>
        /// Replays the sales queued while the server was unreachable (execute_sale) and shows how
        /// many are still waiting.
        /// </summary>
        private async Task SendOfflineSales()
        {
            try
            {
                await Sales.ExecuteLocalCacheSales(CancellationToken.None);
            }
            catch { }
            var queued = SellerLocalCache.GetSales();
            offlineSalesTB.Text = queued != null && queued.Count > 0 ? "Не отправлено продаж: " + queued.Count : "";
        }

        private void Filter()
        {
            Search.FilterProducts(searchTB.Text.Trim().ToLower(), ShopProducts);
            ProductsItemslist.Refresh();
        }

        private Discount GetDiscount(Product product)
        {
            return product.NoDiscount || clientCB.SelectedIndex <= 0 ? null : Discounts[clientCB.SelectedIndex - 1];
        }

        private void RefreshSale()
        {
            saleDataGrid.Items.Refresh();
            totalTB.Text = TempData.Products.Sum(GetLineTotal).ToPriceString() + " " + General.Currency;
        }

        private void OnInputProduct(string barcode)
        {
            if (!isInitialized || waitPanel.Visibility == Visibility.Visible)
                return;

            var product = ShopProducts.FirstOrDefault(p => p.BarCode == barcode);
            if (product == null)
            {
                MessageWindows.Stop("Товар с штрихкодом " + barcode + " не найден!");
                return;
            }
            AddToSale(product);
        }

        /// <summary>
        /// One more piece of the product into the sale, as long as the shop has it.
        /// </summary>
        private void AddToSale(Product product)
        {
            var line = TempData.Products.FirstOrDefault(sp => sp.Product.ID == product.ID);
            int count = (line == null ? 0 : line.Count) + 1;
            if (count > product.CurrentCount)
            {
                MessageWindows.Stop($"Товара '{product.Title}' больше нет в наличии!");
                return;
            }
            if (line == null)
            {
                TempData.Products.Add(new SaleProduct { Product = product, Count = 1, Discount = GetDiscount(product) });
            }
            else
            {
                line.Count = count;
            }
            RefreshSale();
        }

        private void productsDataGrid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (productsDataGrid.SelectedItem is Product product)
                AddToSale(product);
        }

        private void saleDataGrid_CellEditEnding(object sender, DataGridCellEditEndingEventArgs e)
        {
            // Runs once the edited count is written back; a count is kept between 1 and the stock.
            Dispatcher.BeginInvoke(new Action(() =>
            {
                saleDataGrid.CommitEdit(DataGridEditingUnit.Row, true);
                foreach (SaleProduct line in TempData.Products)
                {
                    line.Count = Math.Max(1, Math.Min(line.Count, line.Product.CurrentCount));
                }
                RefreshSale();
            }), DispatcherPriority.Background);
        }

        private void removeButton_Click(object sender, RoutedEventArgs e)
        {
            if (saleDataGrid.SelectedItem is SaleProduct line)
            {
                TempData.Products.Remove(line);
                RefreshSale();
            }
        }

        private void clientCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (clientCB.SelectedIndex == -1)
                return;
            TempData.ClientIndex = clientCB.SelectedIndex;
            foreach (SaleProduct line in TempData.Products)
            {
                line.Discount = GetDiscount(line.Product);
            }
            RefreshSale();
        }

        private void searchTB_TextChanged(object sender, TextChangedEventArgs e)
        {
            Filter();
        }

        private async void refreshButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(true, null);
        }

        /// <summary>
        /// Sends the sale (execute_sale) with the client's id. If the server can't be reached, the
        /// sale is queued in SellerLocalCache instead. Either way the stock shown goes down and a new
        /// sale starts.
        /// </summary>
        private async void sellButton_Click(object sender, RoutedEventArgs e)
        {
            if (TempData.Products.Count == 0)
            {
                MessageWindows.Stop("Добавьте товар в продажу!");
                return;
            }
            var saleProducts = TempData.Products.ToList();
            string clientID = clientCB.SelectedIndex > 0 ? Discounts[clientCB.SelectedIndex - 1].ClientID : "";

            waitLabel.Text = "Продажа";
            waitPanel.Visibility = Visibility.Visible;
            try
            {
                await Sales.ExecuteSale(Guid.NewGuid().ToString(), clientID, saleProducts);
            }
            catch (Exception ex) when (ex.Message == "Не удалось соединиться с сервером")
            {
                var queued = SellerLocalCache.GetSales() ?? new List<List<SaleProduct>>();
                queued.Add(saleProducts);
                SellerLocalCache.WriteSales(queued);
                offlineSalesTB.Text = "Не отправлено продаж: " + queued.Count;
                MessageWindows.Information("Нет связи с сервером. Продажа сохранена и будет отправлена, когда связь появится.");
            }
            catch (Exception ex)
            {
                waitPanel.Visibility = Visibility.Collapsed;
                MessageWindows.Stop(ex.Message);
                return;
            }

            foreach (SaleProduct line in saleProducts)
            {
                var product = ShopProducts.FirstOrDefault(p => p.ID == line.Product.ID);
                if (product != null)
                    product.CurrentCount -= line.Count;
            }
            SellerLocalCache.WriteProducts(ShopProducts.ToList());
            ProductsItemslist.Refresh();

            TempData.Products.Clear();
            clientCB.SelectedIndex = 0;
            RefreshSale();
            waitPanel.Visibility = Visibility.Collapsed;
        }
    }
}
