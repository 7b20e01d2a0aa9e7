/*
 * Keeps the chosen shop's products in ShopProducts and shows them through a filtered view that
 * hides products whose IsVisible is false; Search.FilterProducts sets that flag from the search
 * box. Init loads the shop's list from the server and replaces the collection. A one-minute timer
 * repeats that load quietly while nothing is loading and the add/edit panel is closed. Barcode
 * scans reach OnInputProduct through BarcodeHandler. Save and delete call the server first and
 * change the local list only after that succeeds, then refilter and recount.
 */
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Printer;
using InventoryControl.Service;
using InventoryControl.Tools.Seller;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Threading;

namespace InventoryControl.Tools.Admin
{
    /// <summary>
    /// The admin's warehouse: the products of one shop, with adding, editing and deleting a product
    /// and printing its label. The list is reloaded once a minute so the shop's sales show up.
    /// </summary>
    public partial class SkladAdministratorUserControl : UserControl
    {
        SynchronizedObservableCollection<Product> ShopProducts = new SynchronizedObservableCollection<Product>();
        ICollectionView ProductsItemslist;
        Shop SelectedShop;
        // The product being edited; null while a new one is added.
        Product EditedProduct;
        /// <summary>
        /// DispatcherTimer ticks on the UI thread, so its handler may touch controls directly.
        /// </summary>
        readonly DispatcherTimer updateTimer = new DispatcherTimer { Interval = TimeSpan.FromMinutes(1) };
        /// <summary>
        /// Set around Init's server call, so a tick never starts a reload while another load is
        /// still running.
        /// </summary>
        bool loading;

        public SkladAdministratorUserControl()
        {
            InitializeComponent();

            var source = new CollectionViewSource { Source = ShopProducts };
            // The view reads IsVisible only when it refreshes, so after the flags change Filter
            // must call Refresh.
            source.Filter += (s, e) => e.Accepted = ((Product)e.Item).IsVisible;
            ProductsItemslist = source.View;
            productsDataGrid.ItemsSource = ProductsItemslist;
            // The combo's items follow the LabelSize order, because the print handler casts the
            // index straight back to LabelSize.
            labelSizeCB.SelectedIndex = (int)LabelSize.Middle;

            updateTimer.Tick += async (s, e) =>
            {
                // Skipped with no shop, during a load, or while the panel is open, so a reload
                // cannot replace the product being edited.
                if (SelectedShop != null && !loading && addEditPanel.Visibility != Visibility.Visible)
                    await Init(false);
            };
        }

        /// <summary>
        /// Fills the shop combo from Admin.Shops; selecting a shop loads its products.
        /// </summary>
        public void RefreshShopsList()
        {
            shopCB.Items.Clear();
            foreach (Shop shop in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(shop.Name);
            }
            // With no shops nothing gets selected and nothing loads. The timer still runs, but its
            // ticks do nothing while SelectedShop is null.
            if (shopCB.Items.Count > 0)
            {
                shopCB.SelectedIndex = 0;
            }
            // This is the only place the timer starts; StopRealTimeUpdating is its counterpart.
            updateTimer.Start();
        }

        public void StopRealTimeUpdating()
        {
            updateTimer.Stop();
        }

        /// <summary>
        /// Loads the selected shop's products. The timer's quiet reload shows no wait panel and
        /// keeps the selected row.
        /// </summary>
        private async Task Init(bool showWait)
        {
            // The shop is captured before the await so the result can be checked against a
            // selection made during the load.
            Shop shop = SelectedShop;
            if (showWait)
            {
                // Only visible loads, from a combo change or the retry button, register the scan
                // handler and show the panels.
                BarcodeHandler.SetInputProductHandler(OnInputProduct);
                loadErrorPanel.Visibility = Visibility.Collapsed;
                waitLabel.Text = $"Загрузка товаров магазина '{shop.Name}'";
                waitPanel.Visibility = Visibility.Visible;
            }

            List<Product> products;
            loading = true;
            try
            {
                products = await Server.Products.GetProducts(shop.ID);
            }
            catch (Exception ex)
            {
                loading = false;
                // A failed quiet reload changes nothing on screen and the old list stays. A stale
                // failure is ignored as well.
                if (shop == SelectedShop && showWait)
                {
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                }
                return;
            }
            loading = false;
            // Another shop was chosen while this one was loading.
            if (shop != SelectedShop)
                return;

            // The reload brings new objects, so the selection is kept as an ID and found again
            // among them after the list is rebuilt.
            var selected = productsDataGrid.SelectedItem as Product;
            ShopProducts.Clear();
            foreach (Product product in products.OrderBy(p => p.Title))
            {
                product.ShopName = shop.Name;
                ShopProducts.Add(product);
            }
            // Applies the current search text to the new objects so the filter survives the
            // reload.
            Filter();
            RecalculateCounters();
            if (selected != null)
            {
                SelectProduct(ShopProducts.FirstOrDefault(p => p.ID == selected.ID));
            }

            waitPanel.Visibility = Visibility.Collapsed;
        }

        private void Filter()
        {
            // Lower case matches Search's rule. Empty text makes every product visible. For
            // example, "red 42" keeps products whose barcode and name contain both words.
            Search.FilterProducts(searchTB.Text.Trim().ToLower(), ShopProducts);
            ProductsItemslist.Refresh();
        }

        private void RecalculateCounters()
        {
            productsCountTB.Text = ShopProducts.Count.ToString();
            // Sums stock on record and its value. For example, 3 at 100 and 2 at 50 give a count
            // of 5 and 400.00.
            totalCountTB.Text = ShopProducts.Sum(p => p.CurrentCount).ToString();
            totalPriceTB.Text = ShopProducts.Sum(p => p.Price * p.CurrentCount).ToPriceString() + " " + General.Currency;
        }

        private void SelectProduct(Product product)
        {
            if (product == null)
                return;
            productsDataGrid.SelectedItem = product;
            productsDataGrid.ScrollIntoView(product);
        }

        /// <summary>
        /// A scanned barcode selects its product; an unknown one opens the new-product panel with it.
        /// </summary>
        private void OnInputProduct(string barcode)
        {
            // Scans are ignored while a load is showing or a product is being edited.
            if (waitPanel.Visibility == Visibility.Visible || addEditPanel.Visibility == Visibility.Visible)
                return;

            var product = ShopProducts.FirstOrDefault(p => p.BarCode == barcode);
            if (product != null)
            {
                // Clearing the search fires searchTB_TextChanged, which refilters, so the product
                // becomes visible before it is selected.
                if (!product.IsVisible)
                    searchTB.Text = "";
                SelectProduct(product);
            }
            else if (addProductIcon.Visibility == Visibility.Visible && SelectedShop != null)
            {
                // The panel opens with the scanned code filled in. This happens only when the add
                // icon is shown and a shop is chosen.
                ShowAddEditPanel(null, barcode);
            }
            else
            {
                MessageWindows.Stop("Товар с штрихкодом " + barcode + " не найден!");
            }
        }

        private async void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (shopCB.SelectedIndex == -1)
                return;
            // The combo's indexes equal Admin.Shops indexes, because RefreshShopsList adds the
            // names in list order.
            SelectedShop = Dashboards.Admin.Shops[shopCB.SelectedIndex];
            await Init(true);
        }

        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        private void searchTB_TextChanged(object sender, TextChangedEventArgs e)
        {
            Filter();
        }

        private void ShowAddEditPanel(Product product, string barcode)
        {
            EditedProduct = product;
            addEditHeaderTB.Text = product == null ? "Новый товар" : "Изменение товара";
            // Uses the product's barcode when editing, else the scanned one, else empty.
            barcodeTB.Text = product?.BarCode ?? barcode ?? "";
            titleTB.Text = product?.Title ?? "";
            modelTB.Text = product?.Model ?? "";
            sizeTB.Text = product?.Size ?? "";
            colorTB.Text = product?.Color ?? "";
            // A new product leaves the price box empty, and save refuses that.
            priceNUD.Value = (double?)product?.Price;
            noDiscountCB.IsChecked = product != null && product.NoDiscount;
            // The stock of an existing product changes only through comings, sales and write-offs.
            countPanel.Visibility = (product == null).ToVisibility();
            countNUD.Value = 1;

            addEditPanel.Visibility = Visibility.Visible;
            // Escape closes the panel until HideAddEditPanel removes the handler.
            Dashboards.Admin.DashboardWindow.SetOnEscapePressHandler(HideAddEditPanel);
            titleTB.Focus();
        }

        private void HideAddEditPanel()
        {
            addEditPanel.Visibility = Visibility.Collapsed;
            Dashboards.Admin.DashboardWindow.UnsetOnEscapePressHandler();
        }

        private Product GetSelectedProduct()
        {
            var product = productsDataGrid.SelectedItem as Product;
            if (product == null)
            {
                MessageWindows.Stop("Выберите товар!");
            }
            return product;
        }

        private void addProductIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (SelectedShop == null)
            {
                MessageWindows.Stop("Сначала добавьте магазин!");
                return;
            }
            ShowAddEditPanel(null, null);
        }

        private void changeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            var product = GetSelectedProduct();
            if (product != null)
                ShowAddEditPanel(product, null);
        }

        private void productsDataGrid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var product = productsDataGrid.SelectedItem as Product;
            if (product != null && changeIcon.Visibility == Visibility.Visible)
                ShowAddEditPanel(product, null);
        }

        private void cancelButton_Click(object sender, RoutedEventArgs e)
        {
            HideAddEditPanel();
        }

        /// <summary>
        /// Sends the new product (add_product) or the edited copy (edit_product) and then puts it in
        /// the list. An empty barcode gets a generated one.
        /// </summary>
        private async void saveButton_Click(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrWhiteSpace(titleTB.Text))
            {
                MessageWindows.Stop("Укажите название товара!");
                return;
            }
            if (!priceNUD.Value.HasValue)
            {
                MessageWindows.Stop("Укажите цену!");
                return;
            }
            string barcode = barcodeTB.Text.Trim();
            if (barcode == "")
            {
                // An empty barcode gets a generated one, which the duplicate check below also
                // covers.
                barcode = BarcodeGenerator.Generate();
            }
            // Rejects a barcode already used in this shop's loaded list, not counting the product
            // being edited.
            if (ShopProducts.Any(p => p.BarCode == barcode && (EditedProduct == null || p.ID != EditedProduct.ID)))
            {
                MessageWindows.Stop("Товар с таким штрихкодом уже есть!");
                return;
            }

            Product product;
            if (EditedProduct == null)
            {
                // An empty count box counts as 0. The opening stock is both the initial and the
                // current count.
                int count = (int)(countNUD.Value ?? 0);
                product = new Product { ShopID = SelectedShop.ID, ShopName = SelectedShop.Name, InitialCount = count, CurrentCount = count, IsVisible = true };
            }
            else
            {
                // Edits go into a JSON copy, so the row keeps its old values if the server
                // refuses.
                product = Product.FromJson(EditedProduct.ToJson());
            }
            product.BarCode = barcode;
            product.Title = titleTB.Text.Trim();
            product.Model = modelTB.Text.Trim();
            product.Size = sizeTB.Text.Trim();
            product.Color = colorTB.Text.Trim();
            product.Price = (decimal)priceNUD.Value.Value;
            product.NoDiscount = noDiscountCB.IsChecked == true;

            try
            {
                if (EditedProduct == null)
                {
                    await Server.Products.AddProduct(product);
                    ShopProducts.Add(product);
                }
                else
                {
                    await Server.Products.EditProduct(product);
                    // Found by id: the minute's reload may have replaced the list meanwhile.
                    int index = ShopProducts.IndexOf(ShopProducts.FirstOrDefault(p => p.ID == product.ID));
                    // A product no longer in the reloaded list is simply not replaced. Assigning
                    // by index raises a Replace, so the grid shows the new object.
                    if (index >= 0)
                        ShopProducts[index] = product;
                }
            }
            catch (Exception ex)
            {
                MessageWindows.Stop(ex.Message);
                return;
            }

            // Reached only on success. After a failure the panel stays open with the entries kept.
            HideAddEditPanel();
            Filter();
            RecalculateCounters();
            SelectProduct(product);
        }

        private async void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            var product = GetSelectedProduct();
            if (product == null)
                return;
            if (MessageBox.Show($"Удалить товар '{product.Title}'?", "Удаление", MessageBoxButton.YesNo, MessageBoxImage.Question) != MessageBoxResult.Yes)
                return;

            try
            {
                await Server.Products.DeleteProduct(product.ID, product.ShopID);
            }
            catch (Exception ex)
            {
                MessageWindows.Stop(ex.Message);
                return;
            }
            // Found by ID because a reload may have swapped the objects. If none matches,
            // Remove(null) does nothing.
            ShopProducts.Remove(ShopProducts.FirstOrDefault(p => p.ID == product.ID));
            RecalculateCounters();
        }

        private async void printBarcodeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            var product = GetSelectedProduct();
            if (product == null)
                return;
            try
            {
                // The detail line reads "Мод. model   рр. size". Trim removes only outer spaces,
                // so empty fields still leave their captions.
                await BarCodePrinter.Print(product.Title, product.Color, ("Мод. " + product.Model + "   рр. " + product.Size).Trim(), product.BarCode, (LabelSize)labelSizeCB.SelectedIndex);
            }
            catch (Exception ex)
            {
                MessageWindows.Stop(ex.Message);
            }
        }
    }
}
