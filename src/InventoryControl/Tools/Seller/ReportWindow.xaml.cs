/*
 * Loads a shop's report for a chosen date range and shows it in several grids, with a side panel
 * for recording an encashment. Init is the central path: it reads the range from the pickers or
 * the all-time box, fetches the report and the till's cash total, and fetches products only when
 * there are inventarizations. It then refills the observable collections that the grids show
 * through collection views. Decommission, return and coming prices become line totals, and
 * inventarizations are grouped by calendar day into summary rows; double-clicking a row fills a
 * detail grid from the date-sorted full list. Window load, the date controls, the error panel's
 * reload button and a saved encashment all call Init with force.
 */
using ClosedXML.Excel;
using DocumentFormat.OpenXml;
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Server;
using InventoryControl.Service;
using MahApps.Metro;
using MahApps.Metro.Controls;
using MahApps.Metro.Controls.Dialogs;
using Microsoft.Win32;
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
using xNet;
using Coming = InventoryControl.Entities.Coming;

namespace InventoryControl.Tools.Seller
{
    /// <summary>
    /// Взаимодействие с ReportWindow.xaml
    /// </summary>
    public partial class ReportWindow : MetroWindow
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
        /// Token taken from the source created in the latest Init; the encashment save passes it to
        /// the server call.
        /// </summary>
        private CancellationToken cancellationToken;

        private CancellationTokenSource cancellationTokenSource;

        /// <summary>
        /// True only after Init has finished a load. It stays false after a failed load, so a later
        /// Init without force still reloads.
        /// </summary>
        private bool isInitialized;

        /// <summary>
        /// Every inventarization from the last load, sorted by date. The double-click handler
        /// filters it by day to fill the detail grid.
        /// </summary>
        private List<Inventarization> AllInventarizations = new List<Inventarization>();

        /// <summary>
        /// Products of the shop, used only to price inventarization shortfalls by barcode. The list
        /// stays empty when the report has no inventarizations.
        /// </summary>
        private List<Product> AllProducts = new List<Product>();

        private SynchronizedObservableCollection<Decommission> Decommissions;

        private CollectionViewSource DecommissionsSourceList;

        private ICollectionView DecommissionsItemslist;

        private SynchronizedObservableCollection<Return> Returns;

        private CollectionViewSource ReturnsSourceList;

        private ICollectionView ReturnsItemslist;

        private SynchronizedObservableCollection<Coming> Comings;

        private CollectionViewSource ComingsSourceList;

        private ICollectionView ComingsItemslist;

        private SynchronizedObservableCollection<InventarizationReport> InventarizationReports;

        private CollectionViewSource InventarizationReportsSourceList;

        private ICollectionView InventarizationReportsItemslist;

        private SynchronizedObservableCollection<Inventarization> Inventarizations;

        private CollectionViewSource InventarizationsSourceList;

        private ICollectionView InventarizationsItemslist;

        /// <summary>
        /// Till cash total read by Init. It is the ceiling for a new encashment and blocks the
        /// panel when it is zero.
        /// </summary>
        private decimal totalCash;

        /// <summary>
        /// Each of the five collections is wrapped in its own CollectionViewSource with
        /// ManufacturerFilter attached. Its View is then kept for the matching Refresh method to
        /// bind to the grid.
        /// </summary>
        public ReportWindow()
        {
            InitializeComponent();
            Decommissions = new SynchronizedObservableCollection<Decommission>();
            DecommissionsSourceList = new CollectionViewSource
            {
                Source = Decommissions
            };
            DecommissionsSourceList.Filter += ManufacturerFilter;
            DecommissionsItemslist = DecommissionsSourceList.View;
            Returns = new SynchronizedObservableCollection<Return>();
            ReturnsSourceList = new CollectionViewSource
            {
                Source = Returns
            };
            ReturnsSourceList.Filter += ManufacturerFilter;
            ReturnsItemslist = ReturnsSourceList.View;
            Comings = new SynchronizedObservableCollection<Coming>();
            ComingsSourceList = new CollectionViewSource
            {
                Source = Comings
            };
            ComingsSourceList.Filter += ManufacturerFilter;
            ComingsItemslist = ComingsSourceList.View;
            InventarizationReports = new SynchronizedObservableCollection<InventarizationReport>();
            InventarizationReportsSourceList = new CollectionViewSource
            {
                Source = InventarizationReports
            };
            InventarizationReportsSourceList.Filter += ManufacturerFilter;
            InventarizationReportsItemslist = InventarizationReportsSourceList.View;
            Inventarizations = new SynchronizedObservableCollection<Inventarization>();
            InventarizationsSourceList = new CollectionViewSource
            {
                Source = Inventarizations
            };
            InventarizationsSourceList.Filter += ManufacturerFilter;
            InventarizationsItemslist = InventarizationsSourceList.View;
            // The initial range runs from this moment yesterday to now. ResetDates uses a
            // seven-day range instead.
            dateFromDTP.SelectedDate = DateTime.Now.AddDays(-1);
            dateToDTP.SelectedDate = DateTime.Now;
        }

        /// <summary>
        /// With force false, a finished load is kept and nothing is fetched. Every event handler
        /// here passes true, so each one reloads all data and clears and refills all collections.
        /// </summary>
        public async Task Init(bool force = false)
        {
            // Runs on every call, before the early return, so the handler is set to null even when
            // the load is skipped.
            BarcodeHandler.SetInputProductHandler(null);
            if (isInitialized && !force)
            {
                return;
            }
            // Marks the window as not loaded while fetching. An error return below leaves it
            // false.
            isInitialized = false;

            // A new source is created on each load, so Cancel only reaches the token of the most
            // recent Init.
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;
            loadErrorPanel.Visibility = Visibility.Hidden;
            waitPanel.Visibility = Visibility.Visible;

            // With "all time" checked the range is MinValue to MaxValue; otherwise each picker
            // that holds a date sets its end of the range, and an empty one leaves it open.
            var dateFrom = DateTime.MinValue;
            var dateTo = DateTime.MaxValue;
            if (allTimeCB.IsChecked == false)
            {
                dateFrom = dateFromDTP.SelectedDate ?? dateFrom;
                dateTo = dateToDTP.SelectedDate ?? dateTo;
            }

            Entities.Report report;
            waitLabel.Text = "Загрузка данных";
            try
            {
                // A default token is passed, so Cancel() does not stop these requests or the product
                // request below.
                report = await Server.Report.GetReport(Dashboards.Seller.ShopID, dateFrom, dateTo, default(CancellationToken));
                // Only TotalCash is kept from the sales summary; the fourth argument is passed as
                // 0.
                totalCash = (await Server.Sales.GetSalesTotalInfo(Dashboards.Seller.ShopID, dateFrom, dateTo, 0, default(CancellationToken))).TotalCash;
            }
            catch (Exception ex)
            {
                loadErrorTextLabel.Text = ex.Message;
                waitPanel.Visibility = Visibility.Hidden;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }

            AllProducts.Clear();
            // The product list is needed only to price inventarization shortfalls, so it is
            // fetched only when the report has at least one inventarization.
            if (report.Inventarizations.Count > 0)
            {
                List<Product> products = null;
                try
                {
                    products = await Products.GetProducts(Dashboards.Seller.ShopID, default(CancellationToken));
                }
                catch (Exception ex)
                {
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Hidden;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }
                AllProducts.AddRange(products);
            }

            decimal totalDecommService = 0;
            decimal totalDecommProducts = 0;
            Decommissions.Clear();
            Returns.Clear();
            Comings.Clear();
            InventarizationReports.Clear();
            AllInventarizations.Clear();
            Inventarizations.Clear();

            foreach (Decommission decomm in report.Decommissions)
            {
                // The item's Price is overwritten with its line total, for example 150 × 2 = 300.
                // The collection therefore holds totals, and their sum gives the decommissions
                // figure.
                decomm.Price *= decomm.Count;
                totalDecommProducts += decomm.Price;
                Decommissions.Add(decomm);
            }

            foreach (Return retur in report.Returns)
            {
                // PriceWithDiscount becomes the line total, for example 90 × 3 = 270. The sum is
                // shown as the returns price.
                retur.PriceWithDiscount *= retur.Count;
                totalDecommService += retur.PriceWithDiscount;
                Returns.Add(retur);
            }

            foreach (Coming coming in report.Comings)
            {
                // Comings get the same line-total conversion but are not summed.
                coming.Price *= coming.Count;
                Comings.Add(coming);
            }

            int totalInventarizationDisadvantage = 0;
            decimal totalInventarizationDisadvantagePrice = 0;
            var inventarizationDays = new Dictionary<DateTime, List<Inventarization>>();
            foreach (Inventarization inventarization in report.Inventarizations)
            {
                // Only positive Disadvantage values count toward the shortfall totals. Every
                // inventarization is still listed and grouped by day.
                if (inventarization.Disadvantage > 0)
                {
                    totalInventarizationDisadvantage += inventarization.Disadvantage;
                    // The first product with a matching barcode gives the price, for example 5 ×
                    // 40 = 200. When no product matches, the count is added but the price is not.
                    Product prod = AllProducts.FirstOrDefault(p => p.BarCode == inventarization.BarCode);
                    if (prod != null)
                    {
                        totalInventarizationDisadvantagePrice += prod.Price * inventarization.Disadvantage;
                    }
                }
                AllInventarizations.Add(inventarization);
                Inventarizations.Add(inventarization);

                // Grouping uses Date.Date, so readings taken at different times on the same
                // calendar day share one summary row.
                if (inventarizationDays.ContainsKey(inventarization.Date.Date))
                {
                    inventarizationDays[inventarization.Date.Date].Add(inventarization);
                }
                else
                {
                    inventarizationDays.Add(inventarization.Date.Date, new List<Inventarization>() { inventarization });
                }
            }
            
            // The list is replaced by a date-ordered copy, so the detail grid shows each day's
            // readings in time order.
            AllInventarizations = AllInventarizations.OrderBy(i => i.Date).ToList();

            foreach (KeyValuePair<DateTime, List<Inventarization>> item in inventarizationDays)
            {
                // One summary row per day sums the initial, coming and current counts of that
                // day's readings. For example, readings of 10/2/8 and 5/0/4 give 15/2/12.
                InventarizationReport invReport = new InventarizationReport();
                invReport.Date = item.Key;
                foreach (Inventarization inventarization in item.Value)
                {
                    invReport.InitialCount += inventarization.InitialCount;
                    invReport.ComingCount += inventarization.ComingCount;
                    invReport.CurrentCount += inventarization.CurrentCount;
                }
                InventarizationReports.Add(invReport);
            }

            RefreshDecommisionsGrid();
            RefreshReturnsGrid();
            RefreshComingsGrid();
            RefreshInventarizationReportsGrid();
            // Both totals are formatted with ToPriceString and followed by the currency from
            // General.
            decommisionsPriceTB.Text = totalDecommProducts.ToPriceString() + " " + General.Currency;
            returnsPriceTB.Text = totalDecommService.ToPriceString() + " " + General.Currency;
            decommissionsCountTB.Text = Decommissions.Count.ToString();
            returnsCountTB.Text = Returns.Count.ToString();

            // The flag is set and the wait panel hidden only when every step above has succeeded.
            isInitialized = true;
            waitPanel.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Every item is accepted, so each view shows its whole collection.
        /// </summary>
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        /// <summary>
        /// Accepts every item. None of the views built in the constructor has it attached.
        /// </summary>
        public void EncashmentFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        /// <summary>
        /// Binds the grid to the view built in the constructor and redraws it. Any exception from
        /// binding or refresh is caught and ignored, as in the other Refresh methods.
        /// </summary>
        public void RefreshDecommisionsGrid()
        {
            try
            {
                decommissionsDataGrid.ItemsSource = DecommissionsItemslist;
                decommissionsDataGrid.Items.Refresh();
            }
            catch (Exception)
            {
            }
        }

        public void RefreshReturnsGrid()
        {
            try
            {
                returnsDataGrid.ItemsSource = ReturnsItemslist;
                returnsDataGrid.Items.Refresh();
            }
            catch (Exception)
            {
            }
        }

        public void RefreshComingsGrid()
        {
            try
            {
                comingsDataGrid.ItemsSource = ComingsItemslist;
                comingsDataGrid.Items.Refresh();
            }
            catch (Exception)
            {
            }
        }

        public void RefreshInventarizationReportsGrid()
        {
            try
            {
                inventarizationReportsDataGrid.ItemsSource = InventarizationReportsItemslist;
                inventarizationReportsDataGrid.Items.Refresh();
            }
            catch (Exception)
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
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Cancels the source from the latest Init. Any exception is ignored, including the one
        /// thrown when Init has not yet created a source.
        /// </summary>
        public void Cancel()
        {
            try
            {
                cancellationTokenSource.Cancel();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Shown on the error panel; it retries the whole load.
        /// </summary>
        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        private void printBarcodeIcon_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
        }

        private void deleteIcon_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
        }

        /// <summary>
        /// Sets the pickers to a seven-day range ending now.
        /// </summary>
        private void ResetDates()
        {
            dateFromDTP.SelectedDate = DateTime.Now.AddDays(-7);
            dateToDTP.SelectedDate = DateTime.Now;
        }

        /// <summary>
        /// Reloads with the dates now in the pickers.
        /// </summary>
        private async void selectDateIcon_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            await Init(true);
        }

        /// <summary>
        /// Checking or unchecking the box reloads, and Init switches between the full range and the
        /// pickers' range.
        /// </summary>
        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        private void addEncashmentButton_Click(object sender, RoutedEventArgs e)
        {
            // totalCash is the till's cash, read by Init.
            if (totalCash == 0)
            {
                MessageWindows.Stop("На кассе нет средств!", "");
                return;
            }
            // The panel always opens with an empty comment and a zero amount.
            commentTB.Text = "";
            encashmentPriceNUD.Value = 0;
            // The amount control's maximum is the till cash read by the last Init.
            encashmentPriceNUD.Maximum = (double)totalCash;
            transparentPanel.Visibility = Visibility.Visible;
            addEditPanel.Visibility = Visibility.Visible;
        }

        private void TabControl_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
        }

        private void hideAddPanelButton_Click(object sender, RoutedEventArgs e)
        {
            transparentPanel.Visibility = Visibility.Hidden;
            addEditPanel.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Saves the encashment for the seller's shop, then reloads so totalCash and the grids
        /// reflect the server's state.
        /// </summary>
        private async void addEditButton_Click(object sender, RoutedEventArgs e)
        {
            string note = commentTB.Text.Trim();
            // A cleared amount control gives null, which is stopped here before the cast to
            // decimal.
            if (encashmentPriceNUD.Value == null)
            {
                MessageWindows.Stop("Укажите сумму инкассации!", "");
                return;
            }
            decimal price = (decimal)encashmentPriceNUD.Value;

            waitPanel.Visibility = Visibility.Visible;
            waitLabel.Text = "Сохранение данных";

            Encashment encashment = new Encashment();
            encashment.Note = note;
            encashment.Price = price;
            try
            {
                // On failure the panel stays open with its values, so the user can retry.
                await Encashments.AddEncashment(encashment, Dashboards.Seller.ShopID, cancellationToken);
            }
            catch (Exception ex)
            {
                MessageWindows.Stop("Не удалось сохранить изменения: " + ex.Message, "");
                waitPanel.Visibility = Visibility.Hidden;
                return;
            }
            transparentPanel.Visibility = Visibility.Hidden;
            addEditPanel.Visibility = Visibility.Hidden;
            waitPanel.Visibility = Visibility.Hidden;
            // Panels are hidden before the reload, so Init's own wait panel is the only one shown.
            await Init(true);
        }

        /// <summary>
        /// The first load happens when the window is shown, with force, even if Init was called
        /// before.
        /// </summary>
        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            await Init(true);
        }

        /// <summary>
        /// Closes the day-detail panel and its backdrop without touching the loaded data.
        /// </summary>
        private void closeProductsInfoByShopsPanel_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            inventarizationsPanel.Visibility = Visibility.Hidden;
            transparentPanel.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Uses the current cell's row item. A click that lands on something other than a summary
        /// row gives null and does nothing.
        /// </summary>
        private void inventarizationReportsDataGrid_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            DataGridCellInfo cell = inventarizationReportsDataGrid.CurrentCell;
            InventarizationReport invReport = inventarizationReportsDataGrid.CurrentCell.Item as InventarizationReport;
            if (invReport != null)
            {
                // The detail collection is replaced by the readings whose calendar day equals the
                // row's date, taken from the date-sorted full list.
                Inventarizations.Clear();
                foreach (Inventarization inventarization in AllInventarizations)
                {
                    if (inventarization.Date.Date == invReport.Date.Date)
                    {
                        Inventarizations.Add(inventarization);
                    }
                }
                // The title shows the day in the short date format of the current culture.
                inventarizationsTB.Text = "Инвентарзиация за " + invReport.Date.ToShortDateString();
                RefreshInventarizationsGrid();
                transparentPanel.Visibility = Visibility.Visible;
                inventarizationsPanel.Visibility = Visibility.Visible;
            }
        }

        private void inventarizationReportsDataGrid_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
        }
    }
}
