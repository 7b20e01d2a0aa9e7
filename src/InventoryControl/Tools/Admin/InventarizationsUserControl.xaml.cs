/*
 * Loads inventory-check records for the chosen shop, or for every shop, over a date range or all
 * time, and shows them as one summary row per calendar day. `Init` fetches the records shop by
 * shop and fetches products from every shop. It prices each nonzero shortage or surplus by looking
 * up the product by barcode, then groups the records into daily reports. Double-clicking a day
 * fills a detail panel with that day's nonzero rows. The Excel export writes those rows plus the
 * daily summary to an .xlsx file. Changing the shop, the dates or the all-time box calls
 * `Init(true)`, which cancels any load still running before it starts its own.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using InventoryControl.Entities;
using InventoryControl.Server;
using InventoryControl.Service;
using InventoryControl.Tools.Seller;
using InventoryControl.Service.ExcelFactory;
using DocumentFormat.OpenXml.Validation;
using Newtonsoft.Json.Converters;
using ZXing;
using ZXing.Common;
using System.Windows.Media.Animation;

namespace InventoryControl.Tools.Admin
{
    /// <summary>
    /// Логика взаимодействия для InventarizationsUserControl.xaml
    /// </summary>
    public partial class InventarizationsUserControl : UserControl
    {
        /// <summary>
        /// Token of the most recent `Init` call; the encashment save also passes it to the server.
        /// </summary>
        private CancellationToken cancellationToken;
        /// <summary>
        /// Replaced on every `Init`; `Cancel` signals it so an older load stops touching the UI.
        /// </summary>
        private CancellationTokenSource cancellationTokenSource;
        /// <summary>
        /// Set to true only when `Init` finishes without error or cancellation; unforced `Init`
        /// calls return early while it is true.
        /// </summary>
        private bool isInitialized;

        private SynchronizedObservableCollection<Decommission> Decommissions;
        private CollectionViewSource DecommissionsSourceList;
        private ICollectionView DecommissionsItemslist;

        private SynchronizedObservableCollection<Return> Returns;
        private CollectionViewSource ReturnsSourceList;
        private ICollectionView ReturnsItemslist;

        /// <summary>
        /// Daily summaries, one per calendar day that has records, bound through
        /// `InventarizationReportsItemslist` to the main grid.
        /// </summary>
        private SynchronizedObservableCollection<InventarizationReport> InventarizationReports;
        private CollectionViewSource InventarizationReportsSourceList;
        private ICollectionView InventarizationReportsItemslist;

        /// <summary>
        /// Rows shown in the detail panel: only the nonzero-disadvantage records of the day that
        /// was double-clicked.
        /// </summary>
        private SynchronizedObservableCollection<Inventarization> Inventarizations;
        private CollectionViewSource InventarizationsSourceList;
        private ICollectionView InventarizationsItemslist;

        /// <summary>
        /// Every loaded record in date order; the source for both the detail panel and the Excel
        /// export.
        /// </summary>
        private List<Inventarization> AllInventarizations = new List<Inventarization>();
        /// <summary>
        /// Products of all shops, used only to price disadvantages by barcode; the first barcode
        /// match wins.
        /// </summary>
        private List<Product> AllProducts = new List<Product>();

        /// <summary>
        /// Null means all shops are loaded; otherwise only this shop's records are fetched.
        /// </summary>
        private Shop SelectedShop = null;
        private decimal totalCash;
        /// <summary>
        /// Last custom range used by `Init`; `ResetDates` puts it back into the pickers after a
        /// shop change.
        /// </summary>
        private DateTime? customDateFrom;
        private DateTime? customDateTo;
        private int reportTotalDisadvantagesCount;
        private decimal reportTotalDisadvantagesPrice;
        private bool firstInititialized;

        public InventarizationsUserControl()
        {
            InitializeComponent();

            // Each collection is wrapped in a `CollectionViewSource` whose filter accepts
            // everything, so the views show all items.
            Decommissions = new SynchronizedObservableCollection<Decommission>();
            DecommissionsSourceList = new CollectionViewSource() { Source = Decommissions };
            DecommissionsSourceList.Filter += ManufacturerFilter;
            DecommissionsItemslist = DecommissionsSourceList.View;

            Returns = new SynchronizedObservableCollection<Return>();
            ReturnsSourceList = new CollectionViewSource() { Source = Returns };
            ReturnsSourceList.Filter += ManufacturerFilter;
            ReturnsItemslist = ReturnsSourceList.View;

            InventarizationReports = new SynchronizedObservableCollection<InventarizationReport>();
            InventarizationReportsSourceList = new CollectionViewSource() { Source = InventarizationReports };
            InventarizationReportsSourceList.Filter += ManufacturerFilter;
            InventarizationReportsItemslist = InventarizationReportsSourceList.View;

            Inventarizations = new SynchronizedObservableCollection<Inventarization>();
            InventarizationsSourceList = new CollectionViewSource() { Source = Inventarizations };
            InventarizationsSourceList.Filter += ManufacturerFilter;
            InventarizationsItemslist = InventarizationsSourceList.View;

            // `customDateFrom` is still null here, so the pickers start at today 00:00:00 to
            // 23:59:59.
            ResetDates();
        }

        /// <summary>
        /// Rebuilds all data from the server. Any failed request shows the error panel with its
        /// message and stops the load; the retry button calls this again with `force`.
        /// </summary>
        public async Task Init(bool force = false)
        {
            BarcodeHandler.SetInputProductHandler(null);

            if (isInitialized && !force)
            {
                return;
            }
            isInitialized = false;

            // Cancels the previous load, so two overlapping calls never both fill the collections.
            Cancel();
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;
            // Local copy: after each await the checks test this call's token, even if a newer call
            // has replaced the field meanwhile.
            CancellationToken token = cancellationToken;

            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;


            // With all-time checked the range is `DateTime.MinValue` to `DateTime.MaxValue`;
            // otherwise an empty picker falls back to the same bound on its side.
            DateTime dateFrom = DateTime.MinValue, dateTo = DateTime.MaxValue;
            if (allTimeCB.IsChecked == false)
            {
                dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
                customDateFrom = dateFrom;
                customDateTo = dateTo;
            }

            // Shops are requested one at a time in list order, and the wait label names the shop
            // being fetched.
            List<Shop> shopList = new List<Shop>();
            if (SelectedShop != null)
            {
                shopList.Add(SelectedShop);
            }
            else
            {
                shopList.AddRange(Dashboards.Admin.Shops);
            }

            Entities.Report report = new Entities.Report();
            foreach (Shop shop in shopList)
            {
                waitLabel.Text = "Загрузка данных магазина '" + shop.Name + "'";
                Entities.Report subReport = null;

                try
                {
                    subReport = await Server.Report.GetReport(shop.ID, dateFrom, dateTo, token);
                }
                catch (Exception ex)
                {
                    // A cancelled request returns silently, because a newer `Init` now owns the
                    // wait and error panels.
                    if (token.IsCancellationRequested) return;
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }
                if (token.IsCancellationRequested) return;
                report.Inventarizations.AddRange(subReport.Inventarizations);
            }

            AllProducts.Clear();
            // Products come from every shop, even when one shop is selected, so a barcode can be
            // priced from another shop's product.
            foreach (Shop shop in Dashboards.Admin.Shops)
            {
                List<Product> subProducts = null;

                try
                {
                    subProducts = await Products.GetProducts(shop.ID, token);
                }
                catch (Exception ex)
                {
                    if (token.IsCancellationRequested) return;
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }
                if (token.IsCancellationRequested) return;
                AllProducts.AddRange(subProducts);
            }

            InventarizationReports.Clear();
            AllInventarizations.Clear();
            Inventarizations.Clear();
            int totalDisadvantageCount = 0;
            decimal totalDisadvantagePrice = 0;

            // Keyed by `Date.Date`, so all records from one calendar day fall into one daily
            // report whatever their time of day.
            Dictionary<DateTime, List<Inventarization>> inventarizationsDic = new Dictionary<DateTime, List<Inventarization>>();
            foreach (Inventarization inventarization in report.Inventarizations)
            {
                // Only nonzero rows get a price and a display string. Example: Disadvantage -2 and
                // product price 150 give DisadvantagePrice -300, shown as "-2 шт  |  " plus the
                // price string. Positive values get an explicit "+". If no product matches, the
                // price is left as it was and is not added to the total.
                if (inventarization.Disadvantage != 0)
                {
                    totalDisadvantageCount += inventarization.Disadvantage;
                    Product product = AllProducts.FirstOrDefault(p => p.BarCode == inventarization.BarCode);
                    if (product != null)
                    {
                        inventarization.DisadvantagePrice = product.Price * inventarization.Disadvantage;
                        totalDisadvantagePrice += inventarization.DisadvantagePrice;
                    }
                    inventarization.DisadvantagesString = (inventarization.Disadvantage > 0 ? "+" : "") + inventarization.Disadvantage + " шт" +
                        "  |  " + (inventarization.DisadvantagePrice > 0 ? "+" : "") + inventarization.DisadvantagePrice.ToPriceString() + " " + Dashboards.General.Currency;
                }

                AllInventarizations.Add(inventarization);
                if (inventarizationsDic.ContainsKey(inventarization.Date.Date))
                {
                    inventarizationsDic[inventarization.Date.Date].Add(inventarization);
                }
                else
                {
                    inventarizationsDic.Add(inventarization.Date.Date, new List<Inventarization>() { inventarization });
                }
            }

            // Header total over the whole range; the export copies this text into its final
            // summary row.
            inventarizationsDisadvantageCountTB.Text = (totalDisadvantageCount > 0 ? "+" : "") + totalDisadvantageCount + " шт" +
                "  |  " + (totalDisadvantagePrice > 0 ? "+" : "") + totalDisadvantagePrice.ToPriceString() + " " + Dashboards.General.Currency;

            // Sorting happens after grouping, so it orders the export and detail lists but not the
            // daily reports.
            AllInventarizations = AllInventarizations.OrderBy(i => i.Date).ToList();

            // Sums the counts and prices of one day's records into a single report row.
            foreach (var kvp in inventarizationsDic)
            {
                int disadvantageCount = 0;
                decimal disadvantagePrice = 0;
                InventarizationReport inventarizationReport = new InventarizationReport();
                inventarizationReport.Date = kvp.Key;
                foreach (Inventarization inventarization in kvp.Value)
                {
                    disadvantageCount += inventarization.Disadvantage;
                    disadvantagePrice += inventarization.DisadvantagePrice;
                    inventarizationReport.InitialCount += inventarization.InitialCount;
                    inventarizationReport.ComingCount += inventarization.ComingCount;
                    inventarizationReport.CurrentCount += inventarization.CurrentCount;
                }
                // The test uses the net sum, so a +1 and a -1 on the same day cancel out and the
                // day is shown as "Успешно".
                if (disadvantageCount == 0)
                {
                    inventarizationReport.DisadvantagesString = "Успешно";
                }
                else
                {
                    inventarizationReport.DisadvantagesString = disadvantageCount + " шт  |  " + disadvantagePrice.ToPriceString() + " " + Dashboards.General.Currency;
                }
                reportTotalDisadvantagesCount += disadvantageCount;
                reportTotalDisadvantagesPrice += disadvantagePrice;

                InventarizationReports.Add(inventarizationReport);
            }

            RefreshInventarizationReportsGrid();

            isInitialized = true;
            waitPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Accepts every item; all four views use this filter.
        /// </summary>
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        public void EncashmentFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        public void RefreshDecommisionsGrid()
        {
        }

        public void RefreshReturnsGrid()
        {
        }

        /// <summary>
        /// Items are shop names in the same order as `Dashboards.Admin.Shops`, so
        /// `shopCB_SelectionChanged` can index that list by `SelectedIndex`. When nothing is
        /// selected after the refill, the first shop is chosen, which triggers its load.
        /// </summary>
        public void RefreshShopsList()
        {
            shopCB.Items.Clear();
            foreach (Shop shop in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(shop.Name);
            }

            if(shopCB.SelectedIndex == -1)
            {
                shopCB.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// A shop change forces a reload and restores the last custom range, or today, in the
        /// pickers. Index -1, as during a refill, loads nothing.
        /// </summary>
        private async void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            isInitialized = false;
            ResetDates();
            if (shopCB.SelectedIndex == -1) return;
            SelectedShop = Dashboards.Admin.Shops[shopCB.SelectedIndex];

            await Init(true);
        }

        /// <summary>
        /// Rebinds the grid to the view and refreshes it; any exception is swallowed so a failed
        /// refresh leaves the grid as it was.
        /// </summary>
        public void RefreshInventarizationReportsGrid()
        {
            try
            {
                inventarizationReportsDataGrid.ItemsSource = InventarizationReportsItemslist;
                inventarizationReportsDataGrid.Items.Refresh();
            }
            catch (Exception ex)
            {
            }
        }

        public void RefreshInventarizationsGrid()
        {
            try
            {
                inventarizationsDataGrid.ItemsSource = InventarizationsItemslist;
                inventarizationsDataGrid.Items.Refresh();
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// On the first `Init` the source is still null; the resulting exception, like any other
        /// from `Cancel`, is swallowed.
        /// </summary>
        public void Cancel()
        {
            try
            {
                cancellationTokenSource.Cancel();
            }
            catch { }
        }

        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        private void printBarcodeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        private void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        /// <summary>
        /// Restores the pair saved by the last custom-range `Init`, or else sets the whole current
        /// day.
        /// </summary>
        private void ResetDates()
        {
            if (customDateFrom != null)
            {
                dateFromDTP.SelectedDate = customDateFrom;
                dateToDTP.SelectedDate = customDateTo;
            }
            else
            {
                DateTime now = DateTime.Now;
                dateFromDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 0, 0, 0);
                dateToDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 23, 59, 59);
            }
        }

        /// <summary>
        /// Moves focus from the date pickers to the report grid, then reloads with the picked
        /// range.
        /// </summary>
        private async void selectDateIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            inventarizationReportsDataGrid.Focus();
            await Init(true);
        }

        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        #region Инкассация

        /// <summary>
        /// A zero `totalCash` blocks the encashment panel; otherwise the amount field is reset to 0
        /// and capped at `totalCash`.
        /// </summary>
        private void addEncashmentButton_Click(object sender, RoutedEventArgs e)
        {
            if (totalCash == 0)
            {
                MessageWindows.Stop("На кассе нет средств!", "");
                return;
            }

            commentTB.Text = "";
            encashmentPriceNUD.Value = 0;
            encashmentPriceNUD.Maximum = (double)totalCash;

            transparentPanel.Visibility = Visibility.Visible;
            addEditPanel.Visibility = Visibility.Visible;
        }

        private void hideAddPanelButton_Click(object sender, RoutedEventArgs e)
        {
            transparentPanel.Visibility = Visibility.Collapsed;
            addEditPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Saves an encashment with the trimmed comment and the entered amount, for the shop in
        /// `Dashboards.Seller.ShopID`. On failure it shows the error and keeps the panel open; on
        /// success it closes the panel and reloads everything.
        /// </summary>
        private async void addEditButton_Click(object sender, RoutedEventArgs e)
        {
            string Note = commentTB.Text.Trim();
            if (encashmentPriceNUD.Value == null)
            {
                MessageWindows.Stop("Укажите сумму инкассации!", "");
                return;
            }
            decimal Price = (decimal)encashmentPriceNUD.Value.Value;

            waitPanel.Visibility = Visibility.Visible;
            waitLabel.Text = "Сохранение данных";

            Encashment encashment = new Encashment();
            encashment.Note = Note;
            encashment.Price = Price;

            try
            {
                await Encashments.AddEncashment(encashment, Dashboards.Seller.ShopID, cancellationToken);
            }
            catch (Exception ex)
            {
                MessageWindows.Stop("Не удалось сохранить изменения: " + ex.Message, "");
                waitPanel.Visibility = Visibility.Collapsed;
                return;
            }

            transparentPanel.Visibility = Visibility.Collapsed;
            addEditPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Collapsed;

            await Init(true);
        }

        #endregion

        /// <summary>
        /// Filling the shop list selects a shop, and that selection starts the first load.
        /// </summary>
        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            RefreshShopsList();
        }

        /// <summary>
        /// Closes the detail panel together with the dimming overlay opened with it.
        /// </summary>
        private void closeProductsInfoByShopsPanel_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            inventarizationsPanel.Visibility = Visibility.Collapsed;
            transparentPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Uses the current cell's row item. Rows from `AllInventarizations` on the same calendar
        /// day with nonzero disadvantage are copied into `Inventarizations` and re-priced. A day
        /// with none shows an information message and the panel stays closed.
        /// </summary>
        private void inventarizationReportsDataGrid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var cellInfo = inventarizationReportsDataGrid.CurrentCell;
            InventarizationReport inventarizationReport = cellInfo.Item as InventarizationReport;
            if (inventarizationReport != null)
            {
                Inventarizations.Clear();
                int totalDisadvantageCount = 0;
                decimal totalDisadvantagePrice = 0;
                foreach (Inventarization inventarization in AllInventarizations)
                {
                    if(inventarization.Disadvantage != 0)
                    {
                        if (inventarization.Date.Date == inventarizationReport.Date.Date)
                        {
                            totalDisadvantageCount += inventarization.Disadvantage;
                            var product = AllProducts.FirstOrDefault(p => p.BarCode == inventarization.BarCode);
                            if (product != null)
                            {
                                inventarization.DisadvantagePrice = product.Price * inventarization.Disadvantage;
                                totalDisadvantagePrice += inventarization.DisadvantagePrice;
                            }

                            Inventarizations.Add(inventarization);
                        }
                    }
                }

                if(Inventarizations.Count == 0)
                {
                    MessageWindows.Information("Инвентаризация в этот день прошла успешно!", "");
                    return;
                }

                // Columns 3 and 4 are the color and size columns; each is hidden unless at least
                // one detail row has a value for it.
                inventarizationsDataGrid.Columns[3].Visibility = Inventarizations.Any(item => !string.IsNullOrEmpty(item.Color)).ToVisibility();
                inventarizationsDataGrid.Columns[4].Visibility = Inventarizations.Any(item => !string.IsNullOrEmpty(item.Size)).ToVisibility();

                inventarizationsDetailDisadvantageCountTB.Text = (totalDisadvantageCount > 0 ? "+" : "") + totalDisadvantageCount + " шт" +
                    "  |  " + (totalDisadvantagePrice > 0 ? "+" : "") + totalDisadvantagePrice.ToPriceString() + " " + Dashboards.General.Currency;

                inventarizationsTB.Text = "Инвентарзиация за " + inventarizationReport.Date.ToShortDateString();

                RefreshInventarizationsGrid();

                transparentPanel.Visibility = Visibility.Visible;
                inventarizationsPanel.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Export stops with a message when no record has a nonzero disadvantage; an empty list
        /// also passes `All` and stops here.
        /// </summary>
        private async void exportExcelIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if(AllInventarizations.All(a => a.Disadvantage == 0))
            {
                MessageWindows.Stop("За выбранный период инвентаризация прошла успешно!", "");
                return;
            }

            DateTime dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
            DateTime dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;

            System.Windows.Forms.SaveFileDialog dialog = new System.Windows.Forms.SaveFileDialog();
            dialog.Filter = "Excel|*.xlsx";
            dialog.FileName = GenerateExcelFileName();
            if (dialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                try
                {
                    // Optional color and size columns set the width of the merged title rows.
                    // There are 4 fixed columns before the optional ones and 3 count columns
                    // after, so both give 9 (A–I), neither gives 7 (A–G), and one gives 8 (A–H).
                    bool colorColumn = AllInventarizations.Any(item => !string.IsNullOrEmpty(item.Color));
                    bool sizeColumn = AllInventarizations.Any(item => !string.IsNullOrEmpty(item.Size));
                    string lastColumn;
                    if(colorColumn && sizeColumn)
                        lastColumn = "I";
                    else if(!colorColumn && !sizeColumn)
                        lastColumn = "G";
                    else
                        lastColumn = "H";

                    Excel excel = new Excel(dialog.FileName);

                    excel.Merge("A1:"+ lastColumn + "1");
                    excel.SetHeaderValue("Инвентаризация " + (SelectedShop != null ? "магазина '" + SelectedShop.Name + "'" : "по всем магазинам"), -1, 16);
                    excel.NextRow();
                    excel.Merge("A2:" + lastColumn + "2");
                    excel.SetHeaderValue((allTimeCB.IsChecked == true ? "За все время" : "От " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString()), -1, 16);
                    excel.NextRow();
                    // A row of empty cells that separates the title from the column headers.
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
                    excel.SetHeaderValue("Дата", -1, 11);
                    excel.SetHeaderValue("Штрих-код", -1, 11);
                    excel.SetHeaderValue("Назание", -1, 11);
                    excel.SetHeaderValue("Модель", -1, 11);

                    if (colorColumn)
                    {
                        excel.SetHeaderValue("Цвет", -1, 11);
                    }
                    if (sizeColumn)
                    {
                        excel.SetHeaderValue("Размер", -1, 11);
                    }

                    excel.SetHeaderValue("Кол-во в базе", -1, 11);
                    excel.SetHeaderValue("Кол-во на складе", -1, 11);
                    excel.SetHeaderValue("Недостаток/Переизбыток", -1, 11);

                    int totalLack = 0;
                    decimal totalLackPrice = 0;
                    // The data rows are written on a worker thread. Each nonzero record fills its
                    // cells in the same order as the headers, skipping color and size when their
                    // header was left out.
                    await Task.Run(() =>
                    {
                        foreach (Inventarization sale in AllInventarizations)
                        {
                            if(sale.Disadvantage != 0)
                            {
                                excel.NextRow();

                                excel.SetValue(sale.Date.ToString());
                                // The barcode is prefixed with a non-breaking space (U+00A0), so
                                // the cell value is not made of digits only.
                                excel.SetValue("\u00A0" + sale.BarCode);
                                excel.SetValue(sale.Title);
                                excel.SetValue(sale.Model);

                                if (colorColumn)
                                {
                                    excel.SetValue(sale.Color);
                                }
                                if (sizeColumn)
                                {
                                    excel.SetValue(sale.Size);
                                }

                                // Under "Кол-во в базе" goes `CurrentCount` and under "Кол-во на
                                // складе" goes `ComingCount`, matching the header order.
                                excel.SetValue(sale.CurrentCount.ToString(), true);
                                excel.SetValue(sale.ComingCount.ToString(), true);
                                excel.SetValue(sale.DisadvantagesString, true);

                                int lackCount = -(sale.CurrentCount - sale.ComingCount);
                                if (lackCount != 0)
                                {
                                    totalLack += lackCount;
                                    var product = AllProducts.FirstOrDefault(p => p.BarCode == sale.BarCode);
                                    if (product != null)
                                    {
                                        totalLackPrice += lackCount * product.Price;
                                    }
                                }
                            }
                        }
                    });

                    // The summary section is written only when there are daily reports: one row
                    // per day with its counts and the day's disadvantage text.
                    if (InventarizationReports.Count > 0)
                    {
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
                        excel.NextRow();
                        excel.Merge("A", lastColumn);
                        excel.SetHeaderValue("Итог", -1, 16);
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
                        excel.NextRow();
                        excel.SetHeaderValue("Дата", -1, 11);
                        excel.SetHeaderValue("Кол-во в базе", -1, 11);
                        excel.SetHeaderValue("Кол-во на складе", -1, 11);
                        excel.SetHeaderValue("Недостаток/Переизбыток", -1, 11);

                        await Task.Run(() =>
                        {
                            foreach (InventarizationReport report in InventarizationReports)
                            {
                                excel.NextRow();

                                excel.SetValue(report.Date.ToString());
                                excel.SetValue(report.CurrentCount.ToString(), true);
                                excel.SetValue(report.ComingCount.ToString(), true);
                                excel.SetValue(report.DisadvantagesString, true);
                            }
                        });
                        // The final total row reuses the header total text computed by `Init`
                        // rather than summing again.
                        excel.NextRow();
                        excel.SetHeaderValue("Итог", -1, 11);
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue(inventarizationsDisadvantageCountTB.Text, true);
                        excel.SetValue("");
                        excel.NextRow();
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                    }
                    // The file is written to disk only here; any exception from building or saving
                    // is shown as an error message.
                    await excel.Save();

                    MessageWindows.Information("Успешно!", "");
                }
                catch (Exception ex)
                {
                    MessageWindows.Stop("Ошибка: " + ex.Message, "");
                }
            }
        }

        /// <summary>
        /// Builds "Инвентаризация " plus "за все время" or "от {from} до {to}", then the shop name
        /// or " все магазины", then ".xlsx". Empty pickers fall back to `DateTime.MinValue` or
        /// `DateTime.MaxValue` as in `Init`.
        /// </summary>
        private string GenerateExcelFileName()
        {
            string fileName = "Инвентаризация ";
            if (allTimeCB.IsChecked == true)
            {
                fileName += "за все время";
            }
            else
            {
                DateTime dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                DateTime dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
                fileName += "от " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString();
            }
            if(SelectedShop != null)
                fileName += " " + SelectedShop.Name;
            else
                fileName += " все магазины";

            return fileName + ".xlsx";
        }

        private void copyBarcodeMI_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // With no current row, or a row that is not an `Inventarization`, the cast yields
                // null and the resulting exception is swallowed, leaving the clipboard unchanged.
                Clipboard.SetText((inventarizationsDataGrid.CurrentCell.Item as Inventarization).BarCode);
            }
            catch {}
        }
    }
}
