/*
 * A WPF admin window that loads inventory-check records from the server over a date range, for
 * either the selected shop or every shop in Dashboards.Admin.Shops, and lists them per calendar
 * day with totals for missing units and their value. Init is the single loader: shop selection,
 * the date icon, the all-time checkbox, the error-panel reload button and a saved encashment all
 * call Init(true). Init fills fields that the day-detail popup and the Excel export read later:
 * AllInventarizations sorted by date, AllProducts for price lookup by barcode, and
 * InventarizationReports with one row per day. Loading starts from the Loaded event, which fills
 * the shop combo box and thereby raises its selection change.
 */
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Service;
using InventoryControl.Service.ExcelFactory;
using InventoryControl.Server;
using InventoryControl.Tools.Seller;
using MahApps.Metro.Controls;
using MahApps.Metro.Controls.Dialogs;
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
using Utils = InventoryControl.Service.Utils;

namespace InventoryControl.Tools.Admin
{
    public partial class InventarizationsWindow : MetroWindow
    {
        /// <summary>
        /// Taken from the source that Init creates. Only the encashment save passes this token; the
        /// report and product requests in Init pass default(CancellationToken).
        /// </summary>
        private CancellationToken cancellationToken;
        private CancellationTokenSource cancellationTokenSource;

        /// <summary>
        /// Cleared at the start of Init and set again only after a load completes, so a failed load
        /// leaves it false and a later Init(false) loads again.
        /// </summary>
        private bool isInitialized;

        /// <summary>
        /// Each collection is wrapped in a CollectionViewSource whose View is what a grid binds to;
        /// every view uses ManufacturerFilter, which accepts all items.
        /// </summary>
        private SynchronizedObservableCollection<Decommission> Decommissions = null;
        private CollectionViewSource DecommissionsSourceList = null;
        private ICollectionView DecommissionsItemslist = null;
        private SynchronizedObservableCollection<Return> Returns = null;
        private CollectionViewSource ReturnsSourceList = null;
        private ICollectionView ReturnsItemslist = null;
        private SynchronizedObservableCollection<InventarizationReport> InventarizationReports = null;
        private CollectionViewSource InventarizationReportsSourceList = null;
        private ICollectionView InventarizationReportsItemslist = null;
        private SynchronizedObservableCollection<Inventarization> Inventarizations = null;
        /// <summary>
        /// The full loaded set, replaced by a date-sorted copy in Init, while Inventarizations
        /// holds only the rows currently shown in the day-detail grid.
        /// </summary>
        private List<Inventarization> AllInventarizations = new List<Inventarization>();
        private CollectionViewSource InventarizationsSourceList = null;
        private ICollectionView InventarizationsItemslist = null;

        /// <summary>
        /// Products of every shop, loaded even when one shop is selected; shortage prices use the
        /// first product whose BarCode matches.
        /// </summary>
        private List<Product> AllProducts = new List<Product>();

        /// <summary>
        /// Null means all shops; once a combo-box entry is picked, it holds the shop at the same
        /// index in Dashboards.Admin.Shops.
        /// </summary>
        private Shop SelectedShop;

        private decimal totalCash;

        private bool firstInititialized;

        /// <summary>
        /// The initial range is yesterday to now, while ResetDates, run on each shop change, sets
        /// the last seven days.
        /// </summary>
        public InventarizationsWindow()
        {
            InitializeComponent();

            Decommissions = new SynchronizedObservableCollection<Decommission>();
            DecommissionsSourceList = new CollectionViewSource { Source = Decommissions };
            DecommissionsSourceList.Filter += ManufacturerFilter;
            DecommissionsItemslist = DecommissionsSourceList.View;

            Returns = new SynchronizedObservableCollection<Return>();
            ReturnsSourceList = new CollectionViewSource { Source = Returns };
            ReturnsSourceList.Filter += ManufacturerFilter;
            ReturnsItemslist = ReturnsSourceList.View;

            InventarizationReports = new SynchronizedObservableCollection<InventarizationReport>();
            InventarizationReportsSourceList = new CollectionViewSource { Source = InventarizationReports };
            InventarizationReportsSourceList.Filter += ManufacturerFilter;
            InventarizationReportsItemslist = InventarizationReportsSourceList.View;

            Inventarizations = new SynchronizedObservableCollection<Inventarization>();
            InventarizationsSourceList = new CollectionViewSource { Source = Inventarizations };
            InventarizationsSourceList.Filter += ManufacturerFilter;
            InventarizationsItemslist = InventarizationsSourceList.View;

            dateFromDTP.SelectedDate = DateTime.Now.AddDays(-1);
            dateToDTP.SelectedDate = DateTime.Now;
        }
        #region Methods

        /// <summary>
        /// Loads every shop in scope one after another, stops at the first failed request, and only
        /// then rebuilds the collections, so a failure leaves the previous data on screen.
        /// </summary>
        public async Task Init(bool force = false)
        {
            // Placed before the early return, so every call passes null to the barcode handler,
            // even one that loads nothing.
            BarcodeHandler.SetInputProductHandler(null);

            // Every event handler in this window passes force as true, so only a direct caller
            // using the default can hit this shortcut.
            if (isInitialized && !force)
                return;

            isInitialized = false;

            // Each load creates a new source, so a Cancel issued earlier does not affect the token
            // used afterwards.
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;

            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;


            DateTime dateFrom = DateTime.MinValue;
            DateTime dateTo = DateTime.MaxValue;

            // Comparing a nullable bool with false means an unchecked box uses the picked dates,
            // while a checked or indeterminate box keeps the full MinValue to MaxValue range.
            if (allTimeCB.IsChecked == false)
            {
                dateFrom = dateFromDTP.SelectedDate.Value;
                dateTo = dateToDTP.SelectedDate.Value;
            }

            var shops = new List<Shop>();
            if (SelectedShop != null)
            {
                shops.Add(SelectedShop);
            }
            else
            {
                shops.AddRange(Dashboards.Admin.Shops);
            }

            // Acts as an accumulator: only the Inventarizations of each shop's report are copied
            // into it.
            var report = new Entities.Report();
            Entities.Report _report = null;
            foreach (var shop in shops)
            {
                waitLabel.Text = "Загрузка данных магазина '" + shop.Name + "'";
                _report = null;
                try
                {
                    // ConfigureAwait(true) brings the continuation back to the UI thread, which
                    // the following steps need because they set waitLabel and the panel
                    // visibilities.
                    _report = await Server.Report.GetReport(shop.ID, dateFrom, dateTo, default(CancellationToken)).ConfigureAwait(true);
                }
                catch (Exception ex)
                {
                    // On failure the error panel replaces the wait panel, and isInitialized stays
                    // false; reloadByErrorButton_Click runs Init(true) again.
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }
                report.Inventarizations.AddRange(_report.Inventarizations);
            }


            // Products are gathered from every shop so a shortage in any shop can be priced.
            AllProducts.Clear();
            foreach (var shop in Dashboards.Admin.Shops)
            {
                List<Product> shopProducts = null;
                try
                {
                    shopProducts = await Products.GetProducts(shop.ID, default(CancellationToken)).ConfigureAwait(true);
                }
                catch (Exception ex)
                {
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }
                AllProducts.AddRange(shopProducts);
            }

            //Inventarizations
            InventarizationReports.Clear();
            AllInventarizations.Clear();
            Inventarizations.Clear();
            // Only positive Disadvantage values are counted. For example, rows with 3 and 2
            // missing units of a product priced 10 give a count of 5 and a price of 50. A row with
            // no matching barcode adds to the count but not to the price.
            var totalInventarizationDisadvantageCount = 0;
            var totalInventarizationDisadvantagePrice = (decimal)0;
            // Grouped by Date.Date, which drops the time of day, so checks at 10:15 and 18:40 on
            // the same day fall into one group and one report row.
            var inventarizationCountByDate = new Dictionary<DateTime, List<Inventarization>>();
            foreach (var inventarization in report.Inventarizations)
            {
                if(inventarization.Disadvantage > 0)
                {
                    totalInventarizationDisadvantageCount += inventarization.Disadvantage;
                    var product = AllProducts.FirstOrDefault(p => p.BarCode == inventarization.BarCode);
                    if(product != null)
                        totalInventarizationDisadvantagePrice += product.Price * inventarization.Disadvantage;
                }
                AllInventarizations.Add(inventarization);
                Inventarizations.Add(inventarization);

                //count for reports
                if (inventarizationCountByDate.ContainsKey(inventarization.Date.Date))
                    inventarizationCountByDate[inventarization.Date.Date].Add(inventarization);
                else
                    inventarizationCountByDate.Add(inventarization.Date.Date, new List<Inventarization>() { inventarization });
            }

            inventarizationsDisadvantageCountTB.Text = totalInventarizationDisadvantageCount.ToString();
            inventarizationsDisadvantagePriceTB.Text = Utils.ToPriceString(totalInventarizationDisadvantagePrice) + " " + General.Currency;

            // Sorting happens after Inventarizations was filled, so the grid keeps server order
            // while the day popup and the export, which read AllInventarizations, get date order.
            AllInventarizations = AllInventarizations.OrderBy(i => i.Date).ToList();
            //Inventarization Reports
            foreach (var item in inventarizationCountByDate)
            {
                // Sums the counts of all records of one day; for example, two records with
                // InitialCount 5 and 3 give 8.
                var inventarizationReport = new InventarizationReport();
                inventarizationReport.Date = item.Key;
                foreach (var inventarization in item.Value)
                {
                    inventarizationReport.InitialCount += inventarization.InitialCount;
                    inventarizationReport.ComingCount += inventarization.ComingCount;
                    inventarizationReport.CurrentCount += inventarization.CurrentCount;
                }
                InventarizationReports.Add(inventarizationReport);
            }

            // Only the per-day grid is rebound here; the detail grid is rebound when a day is
            // opened.
            RefreshInventarizationReportsGrid();

            isInitialized = true;

            waitPanel.Visibility = Visibility.Collapsed;
        }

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
        /// Combo-box positions match indexes in Dashboards.Admin.Shops, which
        /// shopCB_SelectionChanged relies on. No "all shops" entry is added, so picking an entry
        /// always narrows the load to that one shop.
        /// </summary>
        public void RefreshShopsList()
        {
            shopCB.Items.Clear();
            foreach (var shop in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(shop.Name);
            }
            // Picking index 0 when nothing is selected raises SelectionChanged, which is how the
            // first load after the Loaded event begins.
            if (shopCB.SelectedIndex == -1 )
            {
                shopCB.SelectedIndex = 0;
            }
        }
        private async void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Marks the data stale and resets the range to the last seven days before the selected
            // shop is read.
            isInitialized = false;
            ResetDates();
            // An index of -1, such as while the items are cleared, ends the handler without
            // loading.
            if (shopCB.SelectedIndex == -1)
                return;
            SelectedShop = Dashboards.Admin.Shops[shopCB.SelectedIndex];
            await Init(true).ConfigureAwait(true);
        }
        /// <summary>
        /// Binds the per-day view and refreshes it; any exception from this is ignored.
        /// </summary>
        public void RefreshInventarizationReportsGrid()
        {
            try
            {
                inventarizationReportsDataGrid.ItemsSource = InventarizationReportsItemslist;
                inventarizationReportsDataGrid.Items.Refresh();
            }
            catch (Exception)
            { }
        }
        public void RefreshInventarizationsGrid()
        {
            try
            {
                inventarizationsDataGrid.ItemsSource = InventarizationsItemslist;
                inventarizationsDataGrid.Items.Refresh();
            }
            catch (Exception)
            { }
        }
        #endregion

        #region Events handlers

        /// <summary>
        /// The empty catch also covers a call made before any Init, while the source is still null.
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
            await Init(true).ConfigureAwait(true);
        }
        private void printBarcodeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        private void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        /// <summary>
        /// Sets a seven-day range, unlike the one-day default set in the constructor.
        /// </summary>
        private void ResetDates()
        {
            dateFromDTP.SelectedDate = DateTime.Now.AddDays(-7);
            dateToDTP.SelectedDate = DateTime.Now;
        }

        private async void selectDateIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            await Init(true).ConfigureAwait(true);
        }

        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await Init(true).ConfigureAwait(true);
        }

        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await Init(true).ConfigureAwait(true);
        }

        /// <summary>
        /// Opens the encashment form only when totalCash is non-zero, clearing the note and amount
        /// from any earlier use.
        /// </summary>
        private void addEncashmentButton_Click(object sender, RoutedEventArgs e)
        {
            //validate
            if (totalCash == 0)
            {
                MessageWindows.Stop("На кассе нет средств!", "");
                return;
            }

            commentTB.Text = "";
            encashmentPriceNUD.Value = 0;
            // Caps the amount the user can enter at totalCash.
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
        /// Saves the encashment for Dashboards.Seller.ShopID, not for SelectedShop, then hides the
        /// form and reloads. On failure the form stays open with its values for another try.
        /// </summary>
        private async void addEditButton_Click(object sender, RoutedEventArgs e)
        {
            var _note = commentTB.Text.Trim();
            var _price = (decimal)encashmentPriceNUD.Value.Value;

            waitPanel.Visibility = Visibility.Visible;
            waitLabel.Text = "Сохранение данных";
            var encashment = new Encashment();
            encashment.Note = _note;
            encashment.Price = _price;

            try
            {
                await Encashments.AddEncashment(encashment, Dashboards.Seller.ShopID, cancellationToken).ConfigureAwait(true);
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
            await Init(true).ConfigureAwait(true);
        }
        /// <summary>
        /// Filling the shop list selects the first shop, and that selection starts the first Init.
        /// </summary>
        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            RefreshShopsList();
        }

        private void closeProductsInfoByShopsPanel_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            inventarizationsPanel.Visibility = Visibility.Collapsed;

            transparentPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Shows every record from AllInventarizations whose calendar day matches the
        /// double-clicked report row. Because that list is sorted, the popup lists them in time
        /// order. A click whose current item is not a report row does nothing.
        /// </summary>
        private void inventarizationReportsDataGrid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var currentCell = inventarizationReportsDataGrid.CurrentCell;
            var inventarizationReport = inventarizationReportsDataGrid.CurrentCell.Item as InventarizationReport;
            if(inventarizationReport != null)
            {
                Inventarizations.Clear();
                foreach (var inv in AllInventarizations)
                    if (inv.Date.Date == inventarizationReport.Date.Date)
                        Inventarizations.Add(inv);
                inventarizationsTB.Text = "Инвентарзиация за " + inventarizationReport.Date.ToShortDateString();
                RefreshInventarizationsGrid();
                transparentPanel.Visibility = Visibility.Visible;
                inventarizationsPanel.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Writes a title row and a period row, each merged over A to E, then a blank row, five
        /// column headers and one row per loaded record. If any day rows exist it adds a summary
        /// block with per-day counts and shortage totals, then saves the file. Any error shows a
        /// message box.
        /// </summary>
        private async void exportExcelIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // The dates are read before the dialog opens and are only used in the period header
            // when the all-time box is not checked.
            var dateFrom = dateFromDTP.SelectedDate.Value;
            var dateTo = dateToDTP.SelectedDate.Value;
            var saveFileDialog = new System.Windows.Forms.SaveFileDialog() { Filter = "Excel|*.xlsx", FileName = GenerateExcelFileName() };
            if (saveFileDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                try
                {
                    Excel excel = new Excel(saveFileDialog.FileName);
                    excel.Merge("A1:E1");
                    excel.SetHeaderValue("Инвентаризация " + (SelectedShop != null ? "магазина '" + SelectedShop.Name + "'" : "по всем магазинам"), -1, 16);
                    excel.NextRow();
                    excel.Merge("A2:E2");
                    excel.SetHeaderValue((allTimeCB.IsChecked == true ? "За все время" : ("От " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString())) ?? "", -1, 16);
                    excel.NextRow();
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.NextRow();
                    excel.SetHeaderValue("Дата");
                    excel.SetHeaderValue("Штрих-код");
                    excel.SetHeaderValue("Товар");
                    excel.SetHeaderValue("Кол-во в базе");
                    excel.SetHeaderValue("Кол-во на складе");

                    int totalLack = 0;
                    decimal totalLackPrice = 0;

                    // The record loop runs on a worker thread. totalLack and totalLackPrice are
                    // captured locals that are read after the await.
                    await Task.Run(() =>
                    {
                        foreach (var item in AllInventarizations)
                        {
                            excel.NextRow();
                            excel.SetValue(item.Date.ToString());
                            // The non-breaking space in front of the barcode makes the cell start
                            // with a character that is not a digit, so the barcode is written as
                            // text and not as a number.
                            excel.SetValue("\u00A0" + item.BarCode);
                            excel.SetValue(item.FullName);
                            excel.SetValue(item.CurrentCount.ToString(), true);
                            excel.SetValue(item.ComingCount.ToString(), true);
                            // The shortage is CurrentCount minus ComingCount. For example, 10 and
                            // 7 give 3: totalLack goes up by 1 because it counts short records,
                            // not units, while totalLackPrice goes up by 3 times the product
                            // price.
                            var lack = item.CurrentCount - item.ComingCount;
                            if (lack > 0)
                            {
                                totalLack++;
                                var product = AllProducts.FirstOrDefault(p => p.BarCode == item.BarCode);
                                if (product != null)
                                    totalLackPrice += (decimal)lack * product.Price;
                            }
                        }
                    }).ConfigureAwait(true);

                    // The summary block, including both shortage totals, is written only when at
                    // least one day row was built.
                    if(InventarizationReports.Count > 0)
                    {

                        excel.NextRow();
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");

                        excel.NextRow();

                        excel.Merge("A", "E");
                        excel.SetHeaderValue("Итог", -1, 16);
                        excel.NextRow();
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.NextRow();

                        excel.SetHeaderValue("Дата");
                        excel.SetHeaderValue("Кол-во в базе");
                        excel.SetHeaderValue("Кол-во на складе");

                        await Task.Run(() =>
                        {
                            foreach (var item in InventarizationReports)
                            {
                                excel.NextRow();
                                excel.SetValue(item.Date.ToString());
                                excel.SetValue(item.CurrentCount.ToString(), true);
                                excel.SetValue(item.ComingCount.ToString(), true);
                            }
                        }).ConfigureAwait(true);

                        excel.NextRow();
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.SetValue("");
                        excel.NextRow();

                        excel.SetHeaderValue("Всего не хватает:");
                        excel.SetValue(totalLack.ToString());
                        excel.SetHeaderValue("На сумму:");
                        excel.SetValue(Utils.ToPriceString(totalLackPrice) + " " + General.Currency);
                    }

                    await excel.Save().ConfigureAwait(true);                    
                    MessageWindows.Information("Успешно!", "");
                }
                catch (Exception ex)
                {
                    MessageWindows.Stop("Ошибка: " + ex.Message, "");
                }
            }
        }

        /// <summary>
        /// The file name is "Инвентаризация" followed by either "за все время" or the two picked
        /// dates in the current culture's short date format, plus the .xlsx extension.
        /// </summary>
        private string GenerateExcelFileName()
        {
            var res = "Инвентаризация ";
            if (allTimeCB.IsChecked == true)
                res += "за все время";
            else
            {
                var dateFrom = dateFromDTP.SelectedDate.Value;
                var dateTo = dateToDTP.SelectedDate.Value;
                res += "от " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString();
            }
            res += ".xlsx";
            return res;
        }

        #endregion


    }
}
