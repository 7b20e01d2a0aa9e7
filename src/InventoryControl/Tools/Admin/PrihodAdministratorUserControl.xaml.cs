/*
 * Shows an administrator the incoming goods (Coming records) for one shop or for all shops, over a
 * chosen date range or all time, and exports them to an Excel workbook. Init is the central
 * loader: the shop combo box, date icon, all-time checkbox and error reload button all call it. It
 * fetches records shop by shop from Server.Coming, merges them by barcode and day into Comings,
 * and the data grid shows Comings through a CollectionViewSource view. Each Init creates a new
 * CancellationTokenSource, and a load that finds the field replaced returns early, so only the
 * latest load updates the panels. RecalculateCounters fills the totals, either over all rows or
 * over the rows selected with Shift held.
 */
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Service;
using InventoryControl.Service.ExcelFactory;
using InventoryControl.Tools.Seller;
using MahApps.Metro.Controls;
using Microsoft.Win32;
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Data;

namespace InventoryControl.Tools.Admin
{
    public partial class PrihodAdministratorUserControl : UserControl
    {
        private CancellationToken cancellationToken;
        /// <summary>
        /// Replaced on every Init; Init compares this reference after each await to detect that a
        /// newer load has started.
        /// </summary>
        private CancellationTokenSource cancellationTokenSource;
        private bool isInitialized;
        /// <summary>
        /// Backing collection for the grid; Init clears and refills it, and the Excel export and
        /// the totals read from it.
        /// </summary>
        SynchronizedObservableCollection<Coming> Comings;
        CollectionViewSource ProductsSourceList;
        private ICollectionView ProductsItemslist;
        public PrihodAdministratorUserControl()
        {
            InitializeComponent();

            Comings = new SynchronizedObservableCollection<Coming>();
            ProductsSourceList = new CollectionViewSource { Source = Comings };
            ProductsSourceList.Filter += ManufacturerFilter;
            // The grid binds to this view rather than to Comings directly, so the filter attached
            // above applies.
            ProductsItemslist = ProductsSourceList.View;
            // Fills the date pickers before any load; with no custom range remembered yet this
            // gives today's full day.
            ResetDates();
        }

        public async Task Init()
        {
            SelectedItems.Clear();
            BarcodeHandler.SetInputProductHandler(null);
            isInitialized = false;
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;
            // Local copy of this call's source: after each await it is compared with the field,
            // and if another Init has replaced it meanwhile, this call returns without touching
            // the UI.
            CancellationTokenSource loadSource = cancellationTokenSource;

            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;

            // MinValue and MaxValue leave the query unbounded; they are used for all time, and for
            // either picker left empty.
            DateTime dateFrom = DateTime.MinValue;
            DateTime dateTo = DateTime.MaxValue;
            if (allTimeCB.IsChecked == false)
            {
                dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
                // Remembered so that ResetDates restores this range after a shop change instead of
                // resetting to today.
                customDateFrom = dateFrom;
                customDateTo = dateTo;
            }

            // A chosen shop loads only that shop; with none chosen (the 'all shops' entry), each
            // shop in Dashboards.Admin.Shops is requested in turn, one await at a time.
            List<Shop> shopsToProcced = new List<Shop>();
            if (SelectedShop != null)
            {
                shopsToProcced.Add(SelectedShop);
            }
            else
            {
                shopsToProcced.AddRange(Dashboards.Admin.Shops);
            }

            decimal totalPrice = 0;
            decimal totalCount = 0;

            List<Coming> comings = new List<Coming>();
            foreach (Shop shop in shopsToProcced)
            {
                waitLabel.Text = $"Загрузка данных магазина '{shop.Name}'";

                List<Coming> result = null;
                try
                {
                    result = await Server.Coming.GetComingsByPeriod(shop.ID, dateFrom, dateTo, default(CancellationToken));
                }
                catch (Exception ex)
                {
                    // A failure in a superseded load is ignored; otherwise the error panel
                    // replaces the wait panel and data from shops already loaded is dropped, since
                    // Comings is only refilled after every shop succeeds.
                    if (loadSource != cancellationTokenSource)
                        return;
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }

                if (loadSource != cancellationTokenSource)
                    return;

                comings.AddRange(result);

                foreach (Coming item in result)
                {
                    totalPrice += item.Price * item.Count;
                    totalCount += item.Count;
                }
            }

            // объединяем одинаковые товары в один, с суммарной кол-во и ценой
            Comings.Clear();
            foreach (Coming coming in comings)
            {
                // Rows match on barcode and calendar day only: two receipts of one barcode on the
                // same day with counts 3 and 2, even from different shops, become one row with
                // Count 5. Only Count is added; the kept row's Price and other fields are those of
                // the first receipt seen. Each lookup scans Comings, so the cost grows with the
                // square of the row count.
                Coming existedComing = Comings.FirstOrDefault(c => c.BarCode == coming.BarCode && c.Date.Date == coming.Date.Date);
                if (existedComing != null)
                {
                    existedComing.Count += coming.Count;
                }
                else
                {
                    Comings.Add(coming);
                }
            }

            // Column 3 holds color and column 4 size; their visibility follows whether any merged
            // row has a non-empty value, the same test the Excel export uses.
            comingsDataGrid.Columns[3].Visibility = Utils.ToVisibility(Comings.Any(item => !string.IsNullOrEmpty(item.Color)));
            comingsDataGrid.Columns[4].Visibility = Utils.ToVisibility(Comings.Any(item => !string.IsNullOrEmpty(item.Size)));

            // Totals over all merged rows, replacing any selection totals.
            RecalculateCounters(Comings.ToList());
            RefreshSalesGrid();

            isInitialized = true;
            waitPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Accepts every item, so the view shows all of Comings.
        /// </summary>
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        public void EncashmentFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        public void RefreshSalesGrid()
        {
            try
            {
                // Reassigning the view and calling Items.Refresh makes the grid re-read Comings,
                // including counts changed in place by merging.
                comingsDataGrid.ItemsSource = ProductsItemslist;
                comingsDataGrid.Items.Refresh();
            }
            catch (Exception)
            {
            }
        }

        public void Cancel()
        {
            try
            {
                // Any exception is swallowed, including when Init has never run and the source is
                // still null.
                cancellationTokenSource.Cancel();
            }
            catch { }
        }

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

        public void RefreshShopsList()
        {
            shopCB.Items.Clear();
            // Index 0 is the 'all shops' entry, so the shop at list index i sits at combo index
            // i+1; shopCB_SelectionChanged relies on this offset.
            shopCB.Items.Add("Все магазины");
            foreach (Shop shop in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(shop.Name);
            }

            if (SelectedShop != null)
            {
                // Re-selects the current shop by ID after the list is rebuilt.
                for (int i = 0; i < Dashboards.Admin.Shops.Count; i++)
                {
                    if (SelectedShop.ID == Dashboards.Admin.Shops[i].ID)
                    {
                        this.shopCB.SelectedIndex = i + 1;
                        break;
                    }
                }
            }

            // если не удалось выбрать, выбираем первый магазин
            if (shopCB.SelectedIndex == -1)
            {
                // Falls back to 'all shops'; if SelectedShop is set but no longer in the list,
                // this selection makes the handler clear SelectedShop and reload.
                shopCB.SelectedIndex = 0;
            }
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


        Shop SelectedShop;
        private DateTime? customDateFrom = null;
        private DateTime? customDateTo = null;

        private async void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            isInitialized = false;
            // Restores the remembered custom range, or today, before any reload.
            ResetDates();
            if (shopCB.SelectedIndex == -1)
                return;

            if (shopCB.SelectedIndex == 0)
            {
                if (SelectedShop == null)
                {
                    // The first time 'all shops' is chosen with no shop set, a load runs; later
                    // selections of 'all shops' while already on all shops skip the reload.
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
                Shop selectedShop = Dashboards.Admin.Shops[shopCB.SelectedIndex - 1];

                // Same shop by ID, so the current data is kept.
                if (SelectedShop != null && selectedShop.ID == SelectedShop.ID)
                {
                    // Shop не изменился, проинициализации не будет
                    isInitialized = true;
                }
                else
                {
                    SelectedShop = selectedShop;
                    await Init();
                }
            }
        }

        private void ResetDates()
        {
            // customDateFrom is only set by Init while All time is unchecked; until then the
            // pickers get today from 00:00:00 to 23:59:59.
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

        private bool firstInititialized = false;
        private async void selectDateIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            comingsDataGrid.Focus();
            await Init();
        }

        /// <summary>
        /// Both toggles reload, because Init reads allTimeCB to choose between unbounded dates and
        /// the picker dates.
        /// </summary>
        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await Init();
        }

        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await Init();
        }

        private async void exportExcelIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // The header text uses the picker values at export time.
            DateTime from = dateFromDTP.SelectedDate ?? DateTime.MinValue;
            DateTime to = dateToDTP.SelectedDate ?? DateTime.MaxValue;

            var saveFileDialog = new System.Windows.Forms.SaveFileDialog
            {
                Filter = "Excel|*.xlsx",
                FileName = GenerateExcelFileName()
            };

            if (saveFileDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                try
                {
                    // проверяем есть ли цвет и размер, если есть то нужно добавить соответствующие колонки
                    bool colorColumn = Comings.Any(item => !string.IsNullOrEmpty(item.Color));
                    bool sizeColumn = Comings.Any(item => !string.IsNullOrEmpty(item.Size));

                    //объединение ячеек в одну
                    string colNumber = null;
                    // The base table has six columns A to F (date, barcode, title, model, count,
                    // price); color and size each add one, so the title rows are merged across F,
                    // G or H.
                    if (colorColumn && sizeColumn)
                    {
                        colNumber = "H";
                    }
                    else if (!colorColumn && !sizeColumn)
                    {
                        colNumber = "F";
                    }
                    else
                    {
                        colNumber = "G";
                    }

                    Excel excel = new Excel(saveFileDialog.FileName);
                    excel.Merge("A1:" + colNumber + "1");
                    excel.SetHeaderValue("Приходы " + (SelectedShop != null ? "магазина '" + SelectedShop.Name + "'" : "по всем магазинам"), -1, 16);
                    excel.NextRow();
                    excel.Merge("A2:" + colNumber + "2");
                    excel.SetHeaderValue((allTimeCB.IsChecked == true ? "За все время" : "От " + from.ToShortDateString() + " до " + to.ToShortDateString()) ?? "", -1, 16);
                    excel.NextRow();
                    // пустая линия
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


                    // Header order must match the order of values written for each row below,
                    // including the optional color and size columns.
                    excel.SetHeaderValue("Дата");
                    excel.SetHeaderValue("Штрих-код");
                    excel.SetHeaderValue("Название");
                    excel.SetHeaderValue("Модель");
                    if (colorColumn)
                    {
                        excel.SetHeaderValue("Цвет");
                    }
                    if (sizeColumn)
                    {
                        excel.SetHeaderValue("Размер");
                    }
                    excel.SetHeaderValue("Кол-во");
                    excel.SetHeaderValue("Цена товара");

                    int totalCount = 0;
                    decimal totalPrice = 0;
                    // These totals are summed over every exported row and written in the footer.
                    await Task.Run(() =>
                    {
                        foreach (Coming item in Comings)
                        {
                            excel.NextRow();
                            excel.SetValue(item.Date.ToString());
                            // The leading non-breaking space makes the barcode a non-numeric
                            // string.
                            excel.SetValue("\u00A0" + item.BarCode, false);
                            excel.SetValue(item.Title);
                            excel.SetValue(item.Model);
                            if (colorColumn)
                            {
                                excel.SetValue(item.Color);
                            }
                            if (sizeColumn)
                            {
                                excel.SetValue(item.Size);
                            }
                            excel.SetValue(item.Count.ToString(), true);
                            excel.SetValue(item.Price.ToString("0.00"), true);

                            totalCount += item.Count;
                            totalPrice += (item.Count * item.Price);
                        }

                    });

                    excel.NextRow();
                    // пустая линия
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.SetValue("");
                    excel.NextRow();

                    // Footer row with the summed count and value of every exported row.
                    excel.SetHeaderValue("Всего:");
                    excel.SetValue(totalCount.ToString());
                    excel.SetHeaderValue("На сумму:");
                    excel.SetValue($"{Utils.ToPriceString(totalPrice)} {General.Currency}");

                    await excel.Save();

                    MessageWindows.Information("Успешно!");
                }
                catch (Exception ex)
                {
                    // Any failure while building or saving the workbook is reported in a message
                    // window instead of propagating.
                    MessageWindows.Stop("Ошибка: " + ex.Message);
                }
            }
        }

        /// <summary>
        /// For example, all time with no shop selected gives 'Приходы за все время все
        /// магазины.xlsx'; date parts follow the current culture's short date format.
        /// </summary>
        private string GenerateExcelFileName()
        {
            string filename = "Приходы ";
            if (allTimeCB.IsChecked == true)
            {
                filename += "за все время";
            }
            else
            {
                DateTime from = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                DateTime to = dateToDTP.SelectedDate ?? DateTime.MaxValue;
                filename += "от " + from.ToShortDateString() + " до " + to.ToShortDateString();
            }

            if (SelectedShop != null)
            {
                filename += " " + SelectedShop.Name;
            }
            else
            {
                filename += " все магазины";
            }


            return filename + ".xlsx";
        }

        private void copyBarcodeMI_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // Takes the row item of the current cell; a non-Coming item is ignored and
                // clipboard errors are swallowed.
                Coming coming = comingsDataGrid.CurrentCell.Item as Coming;
                if (coming != null)
                {
                    Clipboard.SetText(coming.BarCode);
                }
            }
            catch { }
        }

        /// <summary>
        /// Rows whose totals are shown while a Shift selection is active.
        /// </summary>
        List<Coming> SelectedItems = new List<Coming>();
        private void comingsDataGrid_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Only selection changes made with Shift held replace the totals; a plain click resets
            // them in the preview handler below.
            if (!General.ShiftKeyPressed)
                return;

            SelectedItems.Clear();
            foreach (var item in comingsDataGrid.SelectedItems)
            {
                Coming coming = item as Coming;
                SelectedItems.Add(coming);
            }
            RecalculateCounters(SelectedItems);

            // Escape clears the grid selection and restores totals over all rows; the handler is
            // registered again on each Shift selection.
            Dashboards.Admin.DashboardWindow.SetOnEscapePressHandler(() =>
            {
                this.comingsDataGrid.UnselectAll();
                SelectedItems.Clear();
                RecalculateCounters(Comings.ToList());
            });
        }

        /// <summary>
        /// For example, rows (Price 10, Count 3) and (Price 2.5, Count 4) give a count of 7 and a
        /// value of 40, formatted by Utils.ToPriceString with General.Currency appended.
        /// </summary>
        private void RecalculateCounters(List<Coming> comings)
        {
            decimal totalPrice = 0;
            decimal totalCount = 0m;
            foreach (Coming item in comings)
            {
                totalPrice += item.Price * item.Count;
                totalCount += item.Count;
            }
            totalComingsTB.Text = totalCount.ToString();
            totalComingsPriceTB.Text = $"{Utils.ToPriceString(totalPrice)} {General.Currency}";
        }

        private void comingsDataGrid_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Runs before the grid changes its selection, so a click without Shift drops the
            // selection totals and shows totals over all rows.
            if (!General.ShiftKeyPressed)
            {
                SelectedItems.Clear();
                RecalculateCounters(Comings.ToList());
            }
        }
    }
}
