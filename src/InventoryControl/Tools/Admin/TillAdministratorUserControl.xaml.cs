/*
 * Shows till activity for one shop or all shops over a chosen period: sales, returns, encashments
 * and cash totals, with optional filters by client and by a sale-filter index passed to the
 * server. Init is the single load path, and the shop, client, date, all-time and sale-filter
 * controls each end up calling it. It rebuilds the Sales list, the Encashments collection and the
 * summary text blocks from per-shop server results. RecalculateCounters derives the count, sum and
 * discount figures from either the whole Sales list or the rows picked with Shift or Ctrl, which
 * the grid's selection handlers keep in SelectedSales. The Excel export reads the same lists and
 * copies the on-screen totals text.
 */
using InventoryControl.Service;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using InventoryControl.Server;
using InventoryControl.Entities;
using InventoryControl.Dashboards;
using System.Windows.Data;
using Newtonsoft.Json;
using InventoryControl.Service.ExcelFactory;
using InventoryControl.Tools.Seller;
using System.Windows.Threading;

namespace InventoryControl.Tools.Admin
{
    /// <summary>
    /// Interaction logic for TillAdministratorUserControl.xaml
    /// </summary>
    public partial class TillAdministratorUserControl : UserControl
    {
        private CancellationToken cancellationToken;
        /// <summary>
        /// Every Init call creates a new source here; a running Init compares its captured source
        /// with this field after each server call to tell whether a later Init has started, and
        /// stops if so.
        /// </summary>
        private CancellationTokenSource cancellationTokenSource;
        private bool isInitialized = false;
      

        /// <summary>
        /// Sales of the last load after the client filter, rebuilt by Init and bound to
        /// salesDataGrid; it stays null until the first Init gets past its shop loop.
        /// </summary>
        private List<Sale> Sales;
        /// <summary>
        /// Rows chosen with Shift or Ctrl in the sales grid; when non-empty, RecalculateCounters
        /// totals these instead of Sales.
        /// </summary>
        private List<Sale> SelectedSales = new List<Sale>();
        private SynchronizedObservableCollection<Encashment> Encashments;
        /// <summary>
        /// The encashments grid binds to the view of this source, and the view's filter accepts
        /// every item.
        /// </summary>
        private CollectionViewSource EncashmentsSourceList;
        private ICollectionView EncashmentsItemslist;

        /// <summary>
        /// Null means all shops; otherwise Init loads only this shop and the client filter panel is
        /// offered.
        /// </summary>
        private Shop SelectedShop = null;

        /// <summary>
        /// Null means all clients; otherwise only sales with this discount's ClientID are shown and
        /// counted, and Discounts supplies the clientCB entries after its first item.
        /// </summary>
        private Discount SelectedDiscount = null;
        private List<Discount> Discounts;

        /// <summary>
        /// Combined per-shop results of the last Init: sales, returns and encashments are
        /// concatenated, and cash figures are added.
        /// </summary>
        private TillTotalInfo tillTotalInfo;

        /// <summary>
        /// Range read from the date pickers by the last Init that ran with all time unchecked; once
        /// set, ResetDates restores it instead of today's range.
        /// </summary>
        private DateTime? customDateFrom = null;
        private DateTime? customDateTo = null;

        /// <summary>
        /// Set on the first selection of the all-shops entry, so that only this first selection
        /// starts a load while no shop was chosen.
        /// </summary>
        private bool firstInititialized = false;

        /// <summary>
        /// True when the last grid selection was made with Shift or Ctrl; the Excel export then
        /// writes SelectedSales instead of Sales.
        /// </summary>
        private bool SelectedViaShiftOrCtrl = false;

        public TillAdministratorUserControl()
        {
            InitializeComponent();

            Encashments = new SynchronizedObservableCollection<Encashment>();
            EncashmentsSourceList = new CollectionViewSource() { Source = Encashments };
            // ManufacturerFilter accepts every item, so the view shows the whole collection.
            EncashmentsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);
            EncashmentsItemslist = EncashmentsSourceList.View;

            // The index is set before the handler is attached, so the initial value does not start
            // a load.
            saleFilterCB.SelectedIndex = 0;
            saleFilterCB.SelectionChanged += saleFilterCB_SelectionChanged;

            // No custom range exists yet, so this fills the pickers with today's range.
            ResetDates();
        }

        /// <summary>
        /// Reloads all data for the current shop, period, sale filter and client. Shops are queried
        /// one after another. The first failing request shows its message on the error panel and
        /// leaves the grids and totals as they were. A run replaced by a newer Init returns without
        /// touching the UI.
        /// </summary>
        public async Task Init()
        {
            // Any Shift/Ctrl selection refers to rows of the previous load, so it is dropped.
            SelectedSales.Clear();
            BarcodeHandler.SetInputProductHandler(null);
            isInitialized = false;
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;
            // Captured so that, after each await, a mismatch with the field shows that a later
            // Init call has replaced the source.
            CancellationTokenSource loadSource = cancellationTokenSource;
            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;

            // All time is requested as the full DateTime range, and an empty date picker falls
            // back to the same bound on its side.
            DateTime dateFrom = DateTime.MinValue;
            DateTime dateTo = DateTime.MaxValue;

            if (allTimeCB.IsChecked == false)
            {
                dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;

                customDateFrom = dateFrom;
                customDateTo = dateTo;
            }

            // Read once before the loop so every shop is queried with the same filter index.
            int saleFilterIndex = saleFilterCB.SelectedIndex;

            List<Shop> shops = new List<Shop>();

            if (SelectedShop != null)
            {
                shops.Add(SelectedShop);
            }
            else
            {
                shops.AddRange(Dashboards.Admin.Shops);
            }

            tillTotalInfo = new TillTotalInfo();

            foreach (var shop in shops)
            {
                // The wait label names the shop being loaded, one request per shop.
                waitLabel.Text = "Загрузка данных магазина '" + shop.Name + "'";
                TillTotalInfo info = null;

                try
                {
                    info = await global::InventoryControl.Server.Sales.GetSalesTotalInfo(shop.ID, dateFrom, dateTo, saleFilterIndex, default(CancellationToken));
                }
                catch (Exception ex)
                {
                    // A newer Init now owns the panels, so this stale failure is dropped silently.
                    if (loadSource != cancellationTokenSource)
                    {
                        return;
                    }

                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;

                    return;
                }

                if (loadSource != cancellationTokenSource)
                {
                    return;
                }

                tillTotalInfo.Encashments.AddRange(info.Encashments);

                // Client names are filled from the shop's discounts only when no client is
                // filtered; with a client filter, the last grid column is hidden instead.
                if (SelectedDiscount == null)
                {
                    foreach (var item in info.Sales)
                    {
                        // The first discount with the same ClientID supplies the name, and sales
                        // without a match keep the name they came with.
                        Discount discount = shop.Discounts.FirstOrDefault(d => d.ClientID == item.ClientID);

                        if (discount != null)
                        {
                            item.ClientName = discount.ClientName;
                        }
                    }
                }

                tillTotalInfo.Sales.AddRange(info.Sales);
                tillTotalInfo.Returns.AddRange(info.Returns);
                // Cash and since-January figures are plain sums across shops: 1500 in one shop and
                // 700 in another show 2200.
                tillTotalInfo.TotalSalesPriceFrom1January += info.TotalSalesPriceFrom1January;
                tillTotalInfo.TotalCash += info.TotalCash;
                tillTotalInfo.TodayCash += info.TodayCash;
            }

            decimal totalEncashmentsPirce = 0;

            Encashments.Clear();

            // The last sales column is hidden while a single client is filtered.
            if (SelectedDiscount != null)
            {
                salesDataGrid.Columns.Last().Visibility = Visibility.Collapsed;
            }
            else
            {
                salesDataGrid.Columns.Last().Visibility = Visibility.Visible;
            }

            salesDataGrid.ItemsSource = null;

            Sales = new List<Sale>();

            // Keeps only the chosen client's sales when a client filter is set.
            foreach (var sale in tillTotalInfo.Sales)
            {
                if (SelectedDiscount != null)
                {
                    if (SelectedDiscount.ClientID != sale.ClientID)
                    {
                        continue;
                    }
                }

                Sales.Add(sale);
            }

            foreach (var encashment in tillTotalInfo.Encashments)
            {
                totalEncashmentsPirce += encashment.Price;
                Encashments.Add(encashment);
            }

            // The fifth and sixth columns are shown only if at least one loaded sale has a color
            // or a size, respectively.
            salesDataGrid.Columns[4].Visibility = (Sales.Any(item => !string.IsNullOrEmpty(item.Color))).ToVisibility();
            salesDataGrid.Columns[5].Visibility = (Sales.Any(item => !string.IsNullOrEmpty(item.Size))).ToVisibility();

            RefreshSalesGrid();
            RefreshEncashmentsGrid();

            totalCashTB.Text = tillTotalInfo.TotalCash.ToPriceString() + " " + General.Currency;
            totalRevenueFrom1JanuaryTB.Text = tillTotalInfo.TotalSalesPriceFrom1January.ToPriceString() + " " + General.Currency;
            todayCashTB.Text = tillTotalInfo.TodayCash.ToPriceString() + " " + General.Currency;
            totalEncashmentsPriceTB.Text = totalEncashmentsPirce.ToPriceString() + " " + General.Currency;

            // Counters are computed only after Sales and tillTotalInfo are set, because both feed
            // them.
            RecalculateCounters();

            isInitialized = true;
            waitPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Fills the count, sum and discount text blocks. Example: three lines where two share the
        /// same Date, with counts 1, 2 and 1, give "2 / 4 шт". Lines with a positive discount are
        /// counted the same way, by distinct Date, next to their summed discount.
        /// </summary>
        private void RecalculateCounters()
        {
            List<Sale> SalesWithDiscount = new List<Sale>();
            // A Shift/Ctrl selection takes precedence over the whole loaded list.
            List<Sale> listForCalculation = SelectedSales.Count > 0 ? SelectedSales : Sales.ToList();
            int count = 0;
            decimal totalPrice = 0;
            decimal totalDiscount = 0;

            foreach (var sale in listForCalculation)
            {
                if (SelectedDiscount != null)
                {
                    if (SelectedDiscount.ClientID != sale.ClientID)
                    {
                        continue;
                    }
                }

                totalPrice += sale.Price;
                count += sale.Count;

                if (sale.Discount > 0)
                {
                    SalesWithDiscount.Add(sale);
                    totalDiscount += sale.Discount;
                }
            }

            // Returns are subtracted only when no client is filtered, a load has happened and
            // Shift is not held. A return counts when any sale in the list has its barcode, and
            // each matching return is subtracted once at its discounted price.
            if (SelectedDiscount == null
                && tillTotalInfo != null
                && !General.ShiftKeyPressed)
            {
                foreach (var ret in tillTotalInfo.Returns)
                {
                    if (listForCalculation.Any(s => s.BarCode == ret.BarCode))
                    {
                        totalPrice -= ret.PriceWithDiscount;
                    }
                }
            }

            // Without units, the text shows only the number of distinct sale timestamps.
            if (count > 0)
            {
                totalCountTB.Text = listForCalculation.Select(s => s.Date).Distinct().Count().ToString() + " / " + count.ToString() + " шт";
            }
            else
            {
                totalCountTB.Text = listForCalculation.Select(s => s.Date).Distinct().Count().ToString();
            }
            
            totalPriceTB.Text = totalPrice.ToPriceString() + " " + General.Currency;
            totalCountWithDiscountTB.Text = SalesWithDiscount.Select(s => s.Date).Distinct().Count() + " / " + totalDiscount.ToPriceString() + " " + General.Currency;
        }

        /// <summary>
        /// Serves as the filter of the encashments view and accepts every item.
        /// </summary>
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        public void EncashmentFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        public class Manufacturer
        {
            public int ID { get; set; }
            public string Number { get; set; }
            public string Number1 { get; set; }
            public string Number2 { get; set; }
            public string Number3 { get; set; }
            public string Number4 { get; set; }
        }

        /// <summary>
        /// Walks the visual tree depth first and yields each descendant of type T, a parent before
        /// its own descendants, lazily as the caller enumerates.
        /// </summary>
        private IEnumerable<T> FindVisualChildren<T>(DependencyObject depObj) where T : DependencyObject
        {
            if (depObj != null)
            {
                for (int i = 0; i < VisualTreeHelper.GetChildrenCount(depObj); i++)
                {
                    DependencyObject child = VisualTreeHelper.GetChild(depObj, i);
                    if (child != null && child is T)
                    {
                        yield return (T)child;
                    }

                    foreach (T childOfChild in FindVisualChildren<T>(child))
                    {
                        yield return childOfChild;
                    }

                }
            }
        }

        /// <summary>
        /// Rebinds the sales grid to Sales; the grid's template must already be applied, since
        /// ElementAt(0) throws when no ScrollViewer is found.
        /// </summary>
        public void RefreshSalesGrid()
        {
            ScrollViewer scrollViewer = FindVisualChildren<ScrollViewer>(this.salesDataGrid).ElementAt(0);

            var canContentScroll = scrollViewer.CanContentScroll;

            // WPF virtualizes rows only with item-based scrolling, so it is switched on while the
            // rows are rebound.
            scrollViewer.CanContentScroll = true;

            try
            {
                salesDataGrid.ItemsSource = Sales;
                salesDataGrid.Items.Refresh();
            }
            catch (Exception) { }

            // If pixel scrolling was in use, it is restored at ContextIdle priority, after the
            // queued layout work for the new rows has run.
            if (!canContentScroll)
            {
                Dispatcher.BeginInvoke(new Action(() => { SetScrollViewerCanContentScrollFalse(scrollViewer); }), DispatcherPriority.ContextIdle, null);
            }
        }

        private static void SetScrollViewerCanContentScrollFalse(ScrollViewer scrollViewer)
        {
            scrollViewer.CanContentScroll = false;
        }

        /// <summary>
        /// Rebinds the encashments grid to the filtered view and re-queries it; exceptions from the
        /// refresh are ignored.
        /// </summary>
        public void RefreshEncashmentsGrid()
        {
            try
            {
                encashmentsDataGrid.ItemsSource = EncashmentsItemslist;
                encashmentsDataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Cancels the current Init's source; an exception from Cancel is ignored, including the
        /// null reference raised when no Init has run yet.
        /// </summary>
        public void Cancel()
        {
            try
            {
                cancellationTokenSource.Cancel();
            }
            catch { }
        }

        /// <summary>
        /// Retries the whole load after the error panel was shown.
        /// </summary>
        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            await Init();
        }

        private void printBarcodeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        private void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        /// <summary>
        /// Rebuilds the shop list with the all-shops entry at index 0, so shop i of
        /// Dashboards.Admin.Shops sits at index i + 1 (the third shop, i = 2, is item 3). The
        /// previous choice is matched by ID, and the list falls back to index 0 when that shop is
        /// gone.
        /// </summary>
        public void RefreshShopsList()
        {
            shopCB.Items.Clear();
            shopCB.Items.Add("Все магазины");

            foreach (var shop in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(shop.Name);
            }

            if (SelectedShop != null)
            {
                for (int i = 0; i < Dashboards.Admin.Shops.Count; i++)
                {
                    if (SelectedShop.ID == Dashboards.Admin.Shops[i].ID)
                    {
                        shopCB.SelectedIndex = i + 1;
                        break;
                    }
                }
            }

            if (shopCB.SelectedIndex == -1)
            {
                shopCB.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// The all-shops entry clears the client filter and reloads only on the very first
        /// selection or when a shop was chosen before. A different shop is stored and its client
        /// list rebuilt; the load then comes from selecting clientCB index 0, which
        /// clientCB_SelectionChanged answers with Init.
        /// </summary>
        private async void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            isInitialized = false;

            ResetDates();

            // Index -1 occurs while the list is being cleared, and nothing is loaded then.
            if (shopCB.SelectedIndex == -1)
            {
                return;
            }

            if (shopCB.SelectedIndex == 0)
            {
                clientCB.Items.Clear();
                clientFilterPanel.Visibility = Visibility.Collapsed;
                SelectedDiscount = null;

                if (SelectedShop == null)
                {
                    if (!firstInititialized)
                    {
                        firstInititialized = true;
                        await Init();
                    }
                    else
                    {
                        isInitialized = true;
                    }
                }
                else
                {
                    SelectedShop = null;

                    await Init();
                }
            }
            else
            {
                // Index 0 is the all-shops entry, so the shop index is one less.
                var shop = Dashboards.Admin.Shops[shopCB.SelectedIndex - 1];

                // Choosing the shop that is already loaded keeps the current data.
                if (SelectedShop != null && shop.ID == SelectedShop.ID)
                {
                    isInitialized = true;
                    return;
                }

                SelectedShop = shop;

                clientCB.Items.Clear();
                clientCB.Items.Add("Все клиенты");

                // Sorted by client name; clientCB item k + 1 corresponds to Discounts[k], which
                // clientCB_SelectionChanged relies on.
                Discounts = SelectedShop.Discounts.OrderBy(d => d.ClientName).ToList();

                foreach (var item in Discounts)
                {
                    clientCB.Items.Add(item.ClientName + " - " + item.ToString());
                }

                clientCB.SelectedIndex = 0;

                clientFilterPanel.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Puts a remembered custom range back into the pickers, or otherwise today's range from
        /// 00:00:00 to 23:59:59.
        /// </summary>
        private void ResetDates()
        {
            if (customDateFrom != null)
            {
                dateFromDTP.SelectedDate = customDateFrom;
                dateToDTP.SelectedDate = customDateTo;
                return;
            }

            var now = DateTime.Now;

            dateFromDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 0, 0, 0);
            dateToDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 23, 59, 59);
        }

        private async void selectDateIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            salesDataGrid.Focus();
            await Init();
        }

        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await Init();
        }

        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await Init();
        }

        /// <summary>
        /// Exports the active tab to an .xlsx file the user chooses. Sales come from Sales, or from
        /// SelectedSales sorted by date when the last selection was made with Shift or Ctrl;
        /// encashments always export the whole collection.
        /// </summary>
        private async void exportExcelIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            List<Sale> sales = Sales;

            if (SelectedViaShiftOrCtrl)
            {
                sales = SelectedSales.OrderBy(s => s.Date).ToList();
            }

            DateTime from = dateFromDTP.SelectedDate ?? DateTime.MinValue;
            DateTime to = dateToDTP.SelectedDate ?? DateTime.MaxValue;

            System.Windows.Forms.SaveFileDialog saveFileDialog = new System.Windows.Forms.SaveFileDialog() { Filter = "Excel|*.xlsx", FileName = GenerateExcelFileName() };
            if (saveFileDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                Excel excel = new Excel(saveFileDialog.FileName);

                if (tabControl.SelectedIndex == 0) //Продажи
                {
                    bool hasColorValues = sales.Any(item => !string.IsNullOrEmpty(item.Color));
                    bool hasSizeValues = sales.Any(item => !string.IsNullOrEmpty(item.Size));

                    string lastCharCode = null;

                    if (hasColorValues && hasSizeValues)
                    {
                        lastCharCode = "I";
                    }
                    else if (!hasColorValues && !hasSizeValues)
                    {
                        lastCharCode = "G";
                    }
                    else
                    {
                        lastCharCode = "H";
                    }

                    excel.Merge("A1:" + lastCharCode + "1");

                    excel.SetHeaderValue("Продажи " + (SelectedShop != null ? "магазина '" + SelectedShop.Name + "'" : "по всем магазинам"), size: 16);

                    excel.NextRow();
                    excel.Merge("A2:" + lastCharCode + "2");
                    excel.SetHeaderValue((allTimeCB.IsChecked == true ? "За все время" : "От " + from.ToShortDateString() + " до " + to.ToShortDateString()) ?? "", size: 16);

                    excel.NextRow();

                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");

                    excel.NextRow();

                    excel.SetHeaderValue("Дата");
                    excel.SetHeaderValue("Штрих-код");
                    excel.SetHeaderValue("Название");
                    excel.SetHeaderValue("Модель");

                    if (hasColorValues)
                    {
                        excel.SetHeaderValue("Цвет");
                    }

                    if (hasSizeValues)
                    {
                        excel.SetHeaderValue("Размер");
                    }

                    excel.SetHeaderValue("Кол-во");
                    excel.SetHeaderValue("Сумма");
                    excel.SetHeaderValue("Скидка");
                    excel.SetHeaderValue("Клиент");


                    foreach (var product in sales)
                    {
                        excel.NextRow();
                        excel.SetValue(product.Date.ToString());
                        // The leading non-breaking space makes the barcode a text value that does
                        // not start with a digit, so a spreadsheet is less likely to read it as a
                        // number and drop leading zeros.
                        excel.SetValue("\u00A0" + product.BarCode);
                        excel.SetValue(product.Title);
                        excel.SetValue(product.Model);

                        if (hasColorValues)
                        {
                            excel.SetValue(product.Color);
                        }

                        if (hasSizeValues)
                        {
                            excel.SetValue(product.Size);
                        }

                        excel.SetValue(product.Count.ToString(), true);
                        excel.SetValue(product.Price.ToString("0.00"), true);
                        excel.SetValue(product.Discount.ToString("0.00"), true);
                        excel.SetValue(product.ClientName, true);
                    }

                    excel.NextRow();
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.NextRow();
                    excel.SetHeaderValue("Кол-во продаж:");
                    // This is the number of exported lines, unlike the on-screen count of distinct
                    // sale timestamps.
                    excel.SetValue((sales.Count).ToString());
                    excel.SetHeaderValue("Сумма продаж:");
                    // This sum and the totals below are copied from the on-screen text blocks with
                    // their currency, so they follow the counters' current selection, client
                    // filter and return deductions.
                    excel.SetValue(totalPriceTB.Text);
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.NextRow();
                    excel.SetHeaderValue("Продаж со скидкой:");
                    excel.SetValue(totalCountWithDiscountTB.Text);
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.NextRow();
                    // Cash totals cover the whole last load, not only the exported rows.
                    excel.SetHeaderValue("Всего в кассе:");
                    excel.SetValue(totalCashTB.Text);
                    excel.SetHeaderValue("Всего продано с 1 января на сумму:");
                    excel.SetValue(totalRevenueFrom1JanuaryTB.Text);
                }
                else
                {
                    excel.Merge("A1:F1");

                    excel.SetHeaderValue("Инкассации " + (SelectedShop != null ? "магазина '" + SelectedShop.Name + "'" : "по всем магазинам"), size: 16);

                    excel.NextRow();
                    excel.Merge("A2:F2");
                    excel.SetHeaderValue((allTimeCB.IsChecked == true ? "За все время" : "От " + from.ToShortDateString() + " до " + to.ToShortDateString()) ?? "", size: 16);

                    excel.NextRow();

                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");

                    excel.NextRow();

                    excel.SetHeaderValue("Дата");
                    excel.SetHeaderValue("Сумма");
                    excel.SetHeaderValue("Комментарий");

                    foreach (var encashment in Encashments)
                    {
                        excel.NextRow();
                        excel.SetValue(encashment.Date.ToString());
                        excel.SetValue(encashment.Price.ToString("0.00"), true);
                        excel.SetValue(encashment.Note);
                    }

                    excel.NextRow();
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.NextRow();
                    excel.SetHeaderValue("Всего инкассаций на сумму:");
                    excel.SetValue(totalEncashmentsPriceTB.Text);
                }

                await excel.Save();
                MessageWindows.Information("Успешно!", "");
            }
        }

        /// <summary>
        /// Builds the suggested file name from the tab, client, period and shop. Example: sales
        /// tab, no client, all time checked and all shops give "Продажи за все время все
        /// магазины.xlsx".
        /// </summary>
        private string GenerateExcelFileName()
        {
            string fileName = tabControl.SelectedIndex == 0 ? "Продажи " : " Инкассации ";

            if (tabControl.SelectedIndex == 0 && SelectedDiscount != null)
            {
                fileName += SelectedDiscount.ClientName + " ";
            }

            if (allTimeCB.IsChecked == true)
            {
                fileName += "за все время";
            }
            else
            {
                DateTime from = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                DateTime to = dateToDTP.SelectedDate ?? DateTime.MaxValue;

                fileName += "от " + from.ToShortDateString() + " до " + to.ToShortDateString();
            }

            if (SelectedShop != null)
            {
                fileName += " " + SelectedShop.Name;
            }
            else
            {
                fileName += " все магазины";
            }

            return fileName + ".xlsx";
        }

        private void tabControl_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (tabControl.SelectedIndex == 0)
            {
                sellsTabItemHeaderTB.Foreground = Brushes.Orange;
                encashmentsTabItemHeaderTB.Foreground = Brushes.DimGray;
            }
            else
            {
                encashmentsTabItemHeaderTB.Foreground = Brushes.Orange;
                sellsTabItemHeaderTB.Foreground = Brushes.DimGray;
            }
        }

        /// <summary>
        /// The client filter panel reappears only on the sales tab with a single shop chosen,
        /// matching what shopCB_SelectionChanged sets.
        /// </summary>
        private void sellsTabItemHeaderTB_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            tabControl.SelectedIndex = 0;
            if (SelectedShop != null)
            {
                clientFilterPanel.Visibility = Visibility.Visible;
            }
        }

        private void encashmentsTabItemHeaderTB_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            tabControl.SelectedIndex = 1;
            clientFilterPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Index 0 clears the client filter and index k picks Discounts[k - 1], and every such
        /// change reloads; -1, seen while the list is cleared, is ignored.
        /// </summary>
        private async void clientCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (clientCB.SelectedIndex > -1)
            {
                if (clientCB.SelectedIndex == 0)
                {
                    SelectedDiscount = null;
                }
                else
                {
                    SelectedDiscount = Discounts[clientCB.SelectedIndex - 1];
                }

                await Init();
            }
        }

        /// <summary>
        /// Copies the barcode of the row holding the current cell; nothing happens when that item
        /// is not a Sale, and clipboard errors are ignored.
        /// </summary>
        private void copyBarcodeMI_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                Sale sale = salesDataGrid.CurrentCell.Item as Sale;

                if (sale != null)
                {
                    Clipboard.SetText(sale.BarCode);
                }
            }
            catch { }
        }

        private async void saleFilterCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            await Init();
        }

        private void salesDataGrid_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A plain click clears the flag and any earlier Shift/Ctrl selection. SelectedSales is
            // rebuilt only when Shift or Ctrl is held.
            if (!General.ShiftKeyPressed && !General.CtrlKeyPressed)
            {
                SelectedViaShiftOrCtrl = false;
                if (SelectedSales.Count > 0)
                {
                    SelectedSales.Clear();
                    RecalculateCounters();
                }
                return;
            }

            SelectedSales.Clear();

            foreach (var item in salesDataGrid.SelectedItems)
            {
                Sale sale = item as Sale;
                SelectedSales.Add(sale);
            }

            SelectedViaShiftOrCtrl = true;

            RecalculateCounters();

            // Each Shift/Ctrl change registers an Escape handler on the dashboard window that
            // clears both the grid selection and the stored selection and refreshes the counters.
            Dashboards.Admin.DashboardWindow.SetOnEscapePressHandler(() => 
            {
                salesDataGrid.UnselectAll();
                SelectedSales.Clear();
                RecalculateCounters();
            });
        }

        private void salesDataGrid_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        /// <summary>
        /// With Shift or Ctrl held, the stored selection is cleared before the grid changes it, and
        /// salesDataGrid_SelectionChanged then rebuilds it from the grid's selected items.
        /// </summary>
        private void salesDataGrid_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!General.ShiftKeyPressed && !General.CtrlKeyPressed)
            {
                return;
            }

            SelectedSales.Clear();

            RecalculateCounters();
        }
    }
}
