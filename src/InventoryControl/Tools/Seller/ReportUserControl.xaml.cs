/*
 * Shows a shop's report over a date range, with decommissions, returns, comings and stocktaking
 * results in separate grids, and records cash withdrawals. Init drives everything: it reads the
 * date pickers, fetches the report and the product list for Dashboards.Seller.ShopID, fills the
 * observable collections behind filtered views, and then binds and refreshes the grids.
 * AllProducts and AllInventarizations keep that load so a double-click on a daily stocktaking row
 * can list that day's mismatches without another request. The checkbox, the date icon, the retry
 * button and a saved encashment all reload through Init(force: true).
 */
using InventoryControl.Service;
using MahApps.Metro.Controls.Dialogs;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Net.Http;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;

namespace InventoryControl.Tools.Seller
{
    public partial class ReportUserControl : UserControl
    {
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
        /// Created anew by each Init; the token goes only to AddEncashment, and Cancel signals the
        /// latest source.
        /// </summary>
        private CancellationToken cancellationToken;
        private CancellationTokenSource cancellationTokenSource;

        /// <summary>
        /// True only after a complete load; it makes a plain Init call a no-op so that switching
        /// back to this view does not fetch again.
        /// </summary>
        bool isInitialized;

        /// <summary>
        /// Each entity set follows the same chain: a synchronized collection is the Source of a
        /// CollectionViewSource, whose View is bound to a grid by the matching Refresh method.
        /// </summary>
        SynchronizedObservableCollection<Entities.Decommission> Decommissions;
        CollectionViewSource DecommissionsSourceList;
        ICollectionView DecommissionsItemslist;

        SynchronizedObservableCollection<Entities.Return> Returns;
        CollectionViewSource ReturnsSourceList;
        ICollectionView ReturnsItemslist;

        SynchronizedObservableCollection<Entities.Coming> Comings;
        CollectionViewSource ComingsSourceList;
        ICollectionView ComingsItemslist;

        SynchronizedObservableCollection<Entities.InventarizationReport> InventarizationReports;
        CollectionViewSource InventarizationReportsSourceList;
        ICollectionView InventarizationReportsItemslist;

        SynchronizedObservableCollection<Entities.Inventarization> Inventarizations;
        CollectionViewSource InventarizationsSourceList;
        ICollectionView InventarizationsItemslist;

        /// <summary>
        /// The full stocktaking list sorted by date, kept for the per-day drill-down;
        /// Inventarizations holds only the rows shown in the detail panel.
        /// </summary>
        List<Entities.Inventarization> AllInventarizations = new List<Entities.Inventarization>();
        /// <summary>
        /// Product list of the last load, searched by barcode to price stocktaking mismatches.
        /// </summary>
        List<Entities.Product> AllProducts = new List<Entities.Product>();

        /// <summary>
        /// Caps the encashment amount in addEncashmentButton_Click, and a value of zero stops the
        /// dialog from opening.
        /// </summary>
        decimal totalCash;

        public ReportUserControl()
        {
            InitializeComponent();

            // All five views share ManufacturerFilter, which accepts every item, so each grid
            // shows its whole collection.
            Decommissions = new SynchronizedObservableCollection<Entities.Decommission>();
            DecommissionsSourceList = new CollectionViewSource() { Source = Decommissions };
            DecommissionsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);
            DecommissionsItemslist = DecommissionsSourceList.View;

            Returns = new SynchronizedObservableCollection<Entities.Return>();
            ReturnsSourceList = new CollectionViewSource() { Source = Returns };
            ReturnsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);
            ReturnsItemslist = ReturnsSourceList.View;

            Comings = new SynchronizedObservableCollection<Entities.Coming>();
            ComingsSourceList = new CollectionViewSource() { Source = Comings };
            ComingsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);
            ComingsItemslist = ComingsSourceList.View;

            InventarizationReports = new SynchronizedObservableCollection<Entities.InventarizationReport>();
            InventarizationReportsSourceList = new CollectionViewSource() { Source = InventarizationReports };
            InventarizationReportsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);
            InventarizationReportsItemslist = InventarizationReportsSourceList.View;

            Inventarizations = new SynchronizedObservableCollection<Entities.Inventarization>();
            InventarizationsSourceList = new CollectionViewSource() { Source = Inventarizations };
            InventarizationsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);
            InventarizationsItemslist = InventarizationsSourceList.View;

            // Fills the pickers with today's range, so a first load with all-time unchecked covers
            // only the current day.
            ResetDates();
            currencyLabel.Text = Dashboards.General.Currency;
        }

        public async Task Init(bool force = false)
        {
            // Runs on every call, before the early return, so reopening an initialized view still
            // passes null to the barcode handler.
            BarcodeHandler.SetInputProductHandler(null);

            if (isInitialized && !force)
                return;

            // Cleared before loading so that a failed request leaves it false and the next plain
            // Init call tries again.
            isInitialized = false;

            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;

            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;

            // MinValue and MaxValue leave the range open, which is what the server receives when
            // all-time is checked.
            DateTime dateFrom = DateTime.MinValue;
            DateTime dateTo = DateTime.MaxValue;

            if (
                allTimeCB.IsChecked == false)
            {
                // A picker with no selected date leaves its bound open, as in all-time mode.
                // ResetDates fills both pickers in the constructor.
                dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
            }

            waitLabel.Text = "Загрузка данных";

            Entities.Report report;
            try
            {
                // On any failure the wait panel gives way to the error panel with the message, and
                // the grids keep their previous data.
                report = await Server.Report.GetReport(Dashboards.Seller.ShopID, dateFrom, dateTo);
            }
            catch (Exception e)
            {
                loadErrorTextLabel.Text = e.Message;
                waitPanel.Visibility = Visibility.Collapsed;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }

            List<Entities.Product> products = null;
            try
            {
                products = await Server.Products.GetProducts(Dashboards.Seller.ShopID);
            }
            catch (Exception e)
            {
                loadErrorTextLabel.Text = e.Message;
                waitPanel.Visibility = Visibility.Collapsed;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }

            decimal decommisionsPriceCount = 0;
            decimal returnsPriceCount = 0;

            // Collections are cleared only after both requests succeed, so a failed reload keeps
            // the old report on screen.
            Decommissions.Clear(); Returns.Clear(); Comings.Clear(); AllProducts.Clear();  InventarizationReports.Clear(); AllInventarizations.Clear(); Inventarizations.Clear();

            AllProducts.AddRange(products);

            //Decommissions
            foreach (Entities.Decommission item in report.Decommissions)
            {
                // Unit price becomes the line total in place: Price 150 with Count 3 becomes 450,
                // and 450 is added to the decommission total.
                item.Price = item.Price * item.Count;
                decommisionsPriceCount += item.Price;
                Decommissions.Add(item);
            }
            // Columns 4 and 5 hold colour and size; each is shown only when at least one
            // decommission has a non-empty value.
            decommissionsDataGrid.Columns[4].Visibility = Utils.ToVisibility(Decommissions.Any(item => !string.IsNullOrEmpty(item.Color)));
            decommissionsDataGrid.Columns[5].Visibility = Utils.ToVisibility(Decommissions.Any(item => !string.IsNullOrEmpty(item.Size)));

            //Returns
            foreach (Entities.Return item in report.Returns)
            {
                // Returns are totalled on the discounted price: PriceWithDiscount 80 with Count 2
                // becomes 160.
                item.PriceWithDiscount = item.PriceWithDiscount * item.Count;
                returnsPriceCount += item.PriceWithDiscount;
                Returns.Add(item);
            }
            returnsDataGrid.Columns[4].Visibility = Utils.ToVisibility(Returns.Any(item => !string.IsNullOrEmpty(item.Color)));
            returnsDataGrid.Columns[5].Visibility = Utils.ToVisibility(Returns.Any(item => !string.IsNullOrEmpty(item.Size)));

            //Comings
            foreach (Entities.Coming item in report.Comings)
            {
                item.Price = item.Price * item.Count;
                Comings.Add(item);
            }
            // Comings have colour and size in columns 3 and 4, one position earlier than in the
            // other two grids.
            comingsDataGrid.Columns[3].Visibility = Utils.ToVisibility(Comings.Any(item => !string.IsNullOrEmpty(item.Color)));
            comingsDataGrid.Columns[4].Visibility = Utils.ToVisibility(Comings.Any(item => !string.IsNullOrEmpty(item.Size)));

            //Inventarizations
            int disadvantageCount = 0;
            decimal disadvantagePriceCount = 0;

            // Groups stocktaking rows by calendar day: rows at 10:15 and 18:40 on the same date
            // share the key Date.Date and feed one daily summary row.
            Dictionary<DateTime, List<Entities.Inventarization>> toEveryDayReports = new Dictionary<DateTime, List<Entities.Inventarization>>();

            foreach (Entities.Inventarization item in report.Inventarizations)
            {
                // Rows that match the count get no price and no text; only mismatches are priced
                // and labelled.
                if (item.Disadvantage != 0)
                {
                    disadvantageCount += item.Disadvantage;

                    // The first product with the same barcode supplies the price; when none
                    // matches, DisadvantagePrice keeps the value it arrived with and adds nothing
                    // to the total.
                    Entities.Product thisProduct = AllProducts.FirstOrDefault(p => p.BarCode == item.BarCode);
                    if (thisProduct != null)
                    {
                        // A shortage of -2 at price 100 gives -200; a surplus of +3 gives +300.
                        item.DisadvantagePrice = thisProduct.Price * item.Disadvantage;
                        disadvantagePriceCount += item.DisadvantagePrice;
                    }
                    // A plus sign is added only for positive values, so a surplus reads like "+3
                    // шт | +300" and a shortage shows the sign of its own number.
                    item.DisadvantagesString = ((item.Disadvantage > 0) ? "+" : "") + item.Disadvantage + " шт  |  " + ((item.DisadvantagePrice > 0) ? "+" : "") + Utils.ToPriceString(item.DisadvantagePrice) + " " + Dashboards.General.Currency;
                }

                AllInventarizations.Add(item);

                if (toEveryDayReports.ContainsKey(item.Date.Date))
                    toEveryDayReports[item.Date.Date].Add(item);
                else
                    toEveryDayReports.Add(item.Date.Date, new List<Entities.Inventarization>() { item });
            }
            // Sorting after the loop keeps the drill-down list in time order whatever order the
            // server used.
            AllInventarizations = AllInventarizations.OrderBy(i => i.Date).ToList();

            foreach (var day in toEveryDayReports)
            {
                // Per-day sums are rebuilt from each day's rows, including those with no mismatch,
                // which add zero to the disadvantage sums.
                int thisDisadvantageCout = 0;
                decimal thisDisadvantagePriceCount = 0;

                Entities.InventarizationReport current = new Entities.InventarizationReport();

                current.Date = day.Key;

                foreach (Entities.Inventarization inventarization in day.Value)
                {
                    thisDisadvantageCout += inventarization.Disadvantage;
                    thisDisadvantagePriceCount += inventarization.DisadvantagePrice;

                    // Initial, incoming and current counts are summed over every row of the day,
                    // not only the mismatched ones.
                    current.InitialCount += inventarization.InitialCount;
                    current.ComingCount += inventarization.ComingCount;
                    current.CurrentCount += inventarization.CurrentCount;
                }

                // The success text depends on the net count alone, so a +1 and a -1 on the same
                // day cancel out and the day is reported as successful.
                if (thisDisadvantageCout == 0)
                    current.DisadvantagesString = "Успешно";
                else
                    current.DisadvantagesString = thisDisadvantageCout + " шт  |  " + Utils.ToPriceString(thisDisadvantagePriceCount) + " " + Dashboards.General.Currency;

                InventarizationReports.Add(current);
            }

            // The grids are bound only after the collections are filled, so each Refresh shows the
            // finished data.
            RefreshInventarizationReportsGrid();

            RefreshDecommisionsGrid();
            RefreshReturnsGrid();
            RefreshComingsGrid();

            // Totals reflect the line totals computed above, formatted by Utils.ToPriceString with
            // the shop currency appended.
            decommisionsPriceTB.Text = Utils.ToPriceString(decommisionsPriceCount) + " " + Dashboards.General.Currency;
            returnsPriceTB.Text = Utils.ToPriceString(returnsPriceCount) + " " + Dashboards.General.Currency;
            decommissionsCountTB.Text = Decommissions.Count.ToString();
            returnsCountTB.Text = Returns.Count.ToString();

            // Set last so that only a load that reached this point counts as done.
            isInitialized = true;
            waitPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Accepts every item, so the views hold all rows of their collections.
        /// </summary>
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }
        /// <summary>
        /// Same accept-all behaviour as ManufacturerFilter.
        /// </summary>
        public void EncashmentFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        /// <summary>
        /// Binds the grid to its filtered view and forces the view to re-read its source; any
        /// exception from binding or refresh is swallowed.
        /// </summary>
        public void RefreshDecommisionsGrid()
        {
            try
            {
                decommissionsDataGrid.ItemsSource = DecommissionsItemslist;
                decommissionsDataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }
        public void RefreshReturnsGrid()
        {
            try
            {
                returnsDataGrid.ItemsSource = ReturnsItemslist;
                returnsDataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }
        public void RefreshComingsGrid()
        {
            try
            {
                comingsDataGrid.ItemsSource = ComingsItemslist;
                comingsDataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }
        public void RefreshInventarizationReportsGrid()
        {
            try
            {
                inventarizationReportsDataGrid.ItemsSource = InventarizationReportsItemslist;
                inventarizationReportsDataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }
        public void RefreshInventarizationsGrid()
        {
            try
            {
                inventarizationsDataGrid.ItemsSource = InventarizationsItemslist;
                inventarizationsDataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Retry from the error panel; force bypasses the isInitialized check.
        /// </summary>
        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(force: true);
        }

        /// <summary>
        /// Before the first Init the source is null; the empty catch absorbs the resulting
        /// exception, as well as one from a disposed source.
        /// </summary>
        public void Cancel()
        {
            try
            {
                cancellationTokenSource.Cancel();
            }
            catch { }
        }

        private void printBarcodeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        private void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        /// <summary>
        /// Covers today from midnight to one second before the next midnight: at 14:30 the pickers
        /// get 00:00:00 and 23:59:59 of that date.
        /// </summary>
        private void ResetDates()
        {
            DateTime dt = DateTime.Now;

            dateFromDTP.SelectedDate = new DateTime(dt.Year, dt.Month, dt.Day, 0, 0, 0);
            dateToDTP.SelectedDate = new DateTime(dt.Year, dt.Month, dt.Day, 23, 59, 59);
        }

        /// <summary>
        /// Reloads with the dates currently in the pickers.
        /// </summary>
        private async void selectDateIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            await Init(force: true);
        }

        /// <summary>
        /// Checking and unchecking both reload, since Init reads the checkbox to choose between
        /// open bounds and picker dates.
        /// </summary>
        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await Init(force: true);
        }

        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await Init(force: true);
        }

        /// <summary>
        /// With no cash the dialog stays closed; otherwise the form is reset and the amount control
        /// is capped at totalCash.
        /// </summary>
        private void addEncashmentButton_Click(object sender, RoutedEventArgs e)
        {
            if(totalCash == 0)
            {
                MessageWindows.Stop("На кассе нет средств!", "");
                return;
            }

            commentTB.Text = "";
            encashmentPriceNUD.Value = 0;
            // The control works in double, so the decimal cash figure is converted for its
            // Maximum.
            encashmentPriceNUD.Maximum = (double)totalCash;
            transparentPanel.Visibility = Visibility.Visible;
            addEditPanel.Visibility = Visibility.Visible;
        }

        private void TabControl_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {


        }

        private void hideAddPanelButton_Click(object sender, RoutedEventArgs e)
        {
            transparentPanel.Visibility = Visibility.Collapsed;
            addEditPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// The note is trimmed; an empty value in the amount control stops the save before any
        /// request.
        /// </summary>
        private async void addEditButton_Click(object sender, RoutedEventArgs e)
        {
            string note = commentTB.Text.Trim();
            if (encashmentPriceNUD.Value == null)
            {
                MessageWindows.Stop("Укажите сумму инкассации!", "");
                return;
            }
            // The control's value is converted to decimal to match the Encashment price type.
            decimal price = (decimal)encashmentPriceNUD.Value;

            waitPanel.Visibility = Visibility.Visible;
            waitLabel.Text = "Сохранение данных";

            Entities.Encashment encashment = new Entities.Encashment();
            encashment.Note = note;
            encashment.Price = price;

            try
            {
                // The token from the last Init goes with the request, so Cancel can stop it.
                await Server.Encashments.AddEncashment(encashment, Dashboards.Seller.ShopID, cancellationToken);
            }
            catch (Exception e1)
            {
                // On failure the form stays open with its input, so the user can retry; only the
                // wait panel is hidden.
                MessageWindows.Stop("Не удалось сохранить изменения: " + e1.Message, "");
                waitPanel.Visibility = Visibility.Collapsed;
                return;
            }

            transparentPanel.Visibility = Visibility.Collapsed;
            addEditPanel.Visibility = Visibility.Collapsed;

            waitPanel.Visibility = Visibility.Collapsed;

            // A successful save closes the form and forces a full reload, so the report reflects
            // the new encashment.
            await Init(true);
        }

        /// <summary>
        /// Closes the stocktaking detail panel together with the dimming overlay opened with it.
        /// </summary>
        private void closeProductsInfoByShopsPanel_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            inventarizationsPanel.Visibility = Visibility.Collapsed;
            transparentPanel.Visibility = Visibility.Collapsed;
        }

        private void inventarizationReportsDataGrid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The row under the current cell is used; when no stocktaking row is selected the cast
            // gives null and nothing happens.
            Entities.InventarizationReport item = inventarizationReportsDataGrid.CurrentCell.Item as Entities.InventarizationReport;
            if (item != null)
            {
                Inventarizations.Clear();

                int disadvantageSummCount = 0;
                decimal disadvantageSummPrice = 0;

                // Walks the date-sorted list, so the detail grid lists that day's mismatches in
                // time order.
                foreach (var inventarization in AllInventarizations)
                {
                    if (inventarization.Disadvantage != 0)
                    {
                        // Compares calendar days only, matching the grouping key used when the
                        // summary rows were built.
                        if (inventarization.Date.Date == item.Date.Date)
                        {
                            disadvantageSummCount += inventarization.Disadvantage;

                            Entities.Product thisProduct = AllProducts.FirstOrDefault(p => p.BarCode == inventarization.BarCode);
                            if (thisProduct != null)
                            {
                                // Price is recomputed from the products of the last load, in the
                                // same way as in Init.
                                inventarization.DisadvantagePrice = thisProduct.Price * inventarization.Disadvantage;
                                disadvantageSummPrice += inventarization.DisadvantagePrice;
                            }

                            Inventarizations.Add(inventarization);
                        }
                    }
                }

                // A day with no mismatched rows opens no panel; an information message is shown
                // instead.
                if (Inventarizations.Count == 0)
                {
                    MessageWindows.Information("Инвентаризация в этот день прошла успешно!", "");
                    return;
                }

                // In this grid colour and size sit in columns 3 and 4 and are hidden when no
                // listed row has a value.
                inventarizationsDataGrid.Columns[3].Visibility = Utils.ToVisibility(Inventarizations.Any(i => !string.IsNullOrEmpty(i.Color)));

                inventarizationsDataGrid.Columns[4].Visibility = Utils.ToVisibility(Inventarizations.Any(i => !string.IsNullOrEmpty(i.Size)));

                // Unlike the summary row, this total shows a plus sign for a positive count or
                // price: +1 and -1 give "0 шт", not the success text.
                inventarizationsDisadvantageCountTB.Text = ((disadvantageSummCount > 0) ? "+" : "") + disadvantageSummCount.ToString() + " шт  |  " + ((disadvantageSummPrice > 0) ? "+" : "") + Utils.ToPriceString(disadvantageSummPrice) + " " + Dashboards.General.Currency;

                inventarizationsTB.Text = "Инвентарзиация за " + item.Date.ToShortDateString();

                // The panel and overlay are shown only after the grid is bound and its totals set.
                RefreshInventarizationsGrid();

                transparentPanel.Visibility = Visibility.Visible;
                inventarizationsPanel.Visibility = Visibility.Visible;
            }
        }
    }
}
