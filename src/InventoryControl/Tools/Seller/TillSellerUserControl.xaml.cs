/*
 * Shows one shop's till activity (sales, encashments and cash totals) for a date range, loads it
 * from the server and lets the user register encashments and export the current tab to an xlsx
 * file. InitLocal does the loading: it fetches a TillTotalInfo, refills the Sales and Encashments
 * collections, which feed the two data grids through CollectionViewSources, updates the total
 * labels and then calls RecalculateCounters. Date, all-time, sale-filter, client and sales-tab
 * changes all call InitLocal(true) to force a reload. The period counters cover either the rows
 * picked with Shift or Ctrl (held in SelectedSales) or all loaded sales. The encashment panel
 * checks the amount against the cash from the last load, saves it, then reloads.
 */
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
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.Service;
using InventoryControl.Service.ExcelFactory;
using InventoryControl.Server;
using MessageBox = System.Windows.MessageBox;

namespace InventoryControl.Tools.Seller
{
    public partial class TillSellerUserControl : UserControl
    {
        #region Variables

        /// <summary>
        /// Taken from cancellationTokenSource on each load that gets past the early returns in
        /// InitLocal, and passed to AddEncashment; Cancel() cancels it through the source.
        /// </summary>
        private  CancellationToken cancellationToken;
        /// <summary>
        /// Created in InitLocal, so it is null until the first load starts; a Cancel call before
        /// that throws inside Cancel's empty catch and has no effect.
        /// </summary>
        private  CancellationTokenSource cancellationTokenSource;

        /// <summary>
        /// False while a load is running or after a failed fetch, and true after a successful one;
        /// InitLocal without force returns early when it is true.
        /// </summary>
        private bool isInitialized;
        /// <summary>
        /// Sales from the last successful load, already narrowed to the selected client; the sales
        /// grid, the counters and the export read from it.
        /// </summary>
        private readonly SynchronizedObservableCollection<Sale> Sales;

        /// <summary>
        /// Wraps Sales; its View (ProductsItemslist) is what RefreshSalesGrid binds to
        /// salesDataGrid.
        /// </summary>
        private System.Windows.Data.CollectionViewSource ProductsSourceList;
        private System.Windows.Data.CollectionViewSource EncashmentsSourceList;

        private ICollectionView ProductsItemslist;
        private ICollectionView EncashmentsItemslist;

        /// <summary>
        /// Encashments from the last load; not filtered by client, and exported whole on the
        /// encashments tab.
        /// </summary>
        private readonly SynchronizedObservableCollection<Encashment> Encashments;


        /// <summary>
        /// Read by the export file name and the sheet headers; when it is null the header names all
        /// shops.
        /// </summary>
        private Shop SelectedShop;
        /// <summary>
        /// Null means all clients; otherwise it is the Discounts entry picked in clientCB, and its
        /// ClientID restricts both the loaded sales and the counted sales.
        /// </summary>
        private Discount SelectedDiscount;

        /// <summary>
        /// Sorted by ClientName; entry i here matches clientCB item i + 1, because item 0 is the
        /// all-clients entry.
        /// </summary>
        private List<Discount> Discounts = new List<Discount>();
        /// <summary>
        /// Rows picked while Shift or Ctrl was held; when it is non-empty, RecalculateCounters
        /// counts these instead of all Sales.
        /// </summary>
        private List<Sale> SelectedSales = new List<Sale>();


        /// <summary>
        /// Till cash from the last load; addEncashmentButton_Click refuses to open the panel when
        /// it is zero, and addEditButton_Click caps the amount at it.
        /// </summary>
        private decimal totalCash;
        /// <summary>
        /// Null until the first successful fetch, which is why RecalculateCounters checks it before
        /// reading Returns.
        /// </summary>
        private TillTotalInfo tillTotalInfo;

        /// <summary>
        /// When true, InitLocal clears the selection and returns without loading; the sales tab
        /// header click sets it back to false.
        /// </summary>
        private bool disableInitializing;

        #endregion

        /// <summary>
        /// Builds both collection views, sets today's range and fills the client list before
        /// anything is loaded.
        /// </summary>
        public TillSellerUserControl()
        {
            InitializeComponent();
            Sales = new SynchronizedObservableCollection<Sale>();
            ProductsSourceList = new CollectionViewSource { Source = Sales };
            ProductsSourceList.Filter += ManufacturerFilter;
            ProductsItemslist = ProductsSourceList.View;

            Encashments = new SynchronizedObservableCollection<Encashment>();
            EncashmentsSourceList = new CollectionViewSource();
            EncashmentsSourceList.Source = Encashments;
            EncashmentsSourceList.Filter += ManufacturerFilter;
            EncashmentsItemslist = EncashmentsSourceList.View;

            // Sets the pickers before any load, so the first load covers today unless all time is
            // checked.
            ResetDates();

            currencyLabel.Text = General.Currency;

            // Item 0 is the all-clients entry and each discount follows in Discounts order;
            // clientCB_SelectionChanged relies on this offset of one.
            clientCB.Items.Clear();
            clientCB.Items.Add("Все клиенты");
            Discounts =
                Dashboards.Seller.Shop.Discounts.OrderBy(d => d.ClientName).ToList();
            foreach (Discount discount in Discounts)
            {

                clientCB.Items.Add(discount.ClientName + " - " + discount.ToString());
            }

            // The index is set before the handler is attached, so building the control does not
            // start a reload.
            saleFilterCB.SelectedIndex = 0;
            saleFilterCB.SelectionChanged += saleFilterCB_SelectionChanged;
        }

        // обонвляем данные
        public async Task Init()
        {
            // The combo starts with no selection, so the first call changes the index and raises
            // clientCB_SelectionChanged, which clears SelectedDiscount and forces a load; a later
            // call when index 0 is already selected raises nothing.
            clientCB.SelectedIndex = 0;
        }

        public async Task InitLocal(bool force = false)
        {
            // Cleared on every call, even a skipped one, so the next counters cover all sales
            // rather than a stale selection.
            SelectedSales.Clear();
            if (disableInitializing)
                return;

            // Runs before the isInitialized check, so every call that is not disabled resets the
            // barcode handler, even when no reload follows.
            BarcodeHandler.SetInputProductHandler(null);
            if (isInitialized && !force)
                return;

            // Marked as not loaded for the whole fetch; a new token source replaces the old one on
            // each load.
            isInitialized = false;
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;

            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Visible;
            DateTime dateFrom = DateTime.MinValue;
            DateTime dateTo = DateTime.MaxValue;
            // "All time" sends MinValue and MaxValue as the range; otherwise an empty picker
            // leaves its end of the range open.
            if (allTimeCB.IsChecked == false)
            {
                dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;

            }

            // The combo index is passed to the server as is, so the order of its items must match
            // what GetSalesTotalInfo expects.
            int saleFilterIndex = saleFilterCB.SelectedIndex;
            waitLabel.Text = "Загрузка данных";
            try
            {
                // On failure the message goes to the error panel and isInitialized stays false, so
                // the next InitLocal call reloads even without force.
                var totalInfo = await Server.Sales.GetSalesTotalInfo(Dashboards.Seller.ShopID, dateFrom, dateTo, saleFilterIndex);
                tillTotalInfo = totalInfo;
            }
            catch (Exception exception)
            {
                loadErrorTextLabel.Text = exception.Message;
                waitPanel.Visibility = Visibility.Collapsed;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }





            // The collections are cleared only after a successful fetch, so a failed load leaves
            // the previous rows in place behind the error panel.
            Sales.Clear();
            Encashments.Clear();

            // The grid's last column is hidden while one client is selected and shown again for
            // all clients.
            if (SelectedDiscount != null)
                salesDataGrid.Columns.Last().Visibility = Visibility.Collapsed;
            else
                salesDataGrid.Columns.Last().Visibility = Visibility.Visible;
          

            // With a client selected, sales of other clients are dropped; with all clients,
            // ClientName is taken from the shop's discount list where a matching ClientID exists,
            // and other sales keep the name they arrived with.
            foreach (Sale sale in tillTotalInfo.Sales)
            {
                if (SelectedDiscount != null)
                {
                    if (SelectedDiscount.ClientID != sale.ClientID)
                        continue;
                }
                else
                {
                    Discount discount =
                        Dashboards.Seller.Shop.Discounts.FirstOrDefault(
                            d => d.ClientID == sale.ClientID);

                    if (discount != null) sale.ClientName = discount.ClientName;
                }

                // Strips trailing spaces and then trailing commas; for example "Shirt, red, "
                // becomes "Shirt, red," and then "Shirt, red".
                sale.FullName = sale.FullName.TrimEnd().TrimEnd(',');
                Sales.Add(sale);
            }
            // Sum of the loaded encashment prices for the total label; for example 100 and 250
            // give 350.
            decimal sum = 0;
            foreach (Encashment enc in tillTotalInfo.Encashments)
            {
                sum += enc.Price;
                Encashments.Add(enc);
            }
            if (SelectedDiscount == null)
            {
                foreach (Return s in tillTotalInfo.Returns)
                {

                }
            }

            RefreshSalesGrid();
            RefreshEncashmentsGrid();


            // Kept for the encashment checks; the label shows the same value with the currency
            // appended.
            totalCash = tillTotalInfo.TotalCash;
            totalCashTB.Text = (tillTotalInfo.TotalCash.ToPriceString()) + " " + General.Currency;
            todayCashTB.Text = tillTotalInfo.TodayCash.ToPriceString() + " " + General.Currency;
            totalEncashmentsPriceTB.Text = (sum.ToPriceString()) + " " + General.Currency;
            // Set before RecalculateCounters so the counters run on a fully loaded state.
            isInitialized = true;
          
            waitPanel.Visibility = Visibility.Collapsed;

            RecalculateCounters();
        }


        /// <summary>
        /// Пересчет итогов, учитывая шифт, контрл, и выбрании салов в гриде/
        /// </summary>
        void RecalculateCounters()
        {
            List<Sale> salesForRecalculate = new List<Sale>();

            // Uses the Shift/Ctrl selection when there is one, otherwise a snapshot of all loaded
            // sales.
            var handlingSales = SelectedSales.Count > 0 ? SelectedSales : Sales.ToList();
            decimal sum = 0;
            int productCount = 0;
            foreach (var sale in handlingSales)
            {
                // Repeats the client check, because SelectedSales can hold rows picked before the
                // client changed.
                if(SelectedDiscount == null || SelectedDiscount.ClientID == sale.ClientID)                 
                {
                    sum += sale.Price;
                    productCount += sale.Count;
                   

                }
            }

            // Returns are subtracted only for all clients, after a successful load, and while
            // Shift is not held; each return whose barcode matches any counted sale is subtracted
            // once. For example, sales of 500 and 300 with a 270 return on the second sale's
            // barcode show 530.
            if (SelectedDiscount == null && tillTotalInfo != null && !General.ShiftKeyPressed)
            {

                foreach (Return _return in tillTotalInfo.Returns)
                {
                    if (handlingSales.Any(s => s.BarCode == _return.BarCode))
                    {
                        sum -= _return.PriceWithDiscount;
                    }
                }
            }

            // Counts distinct Sale.Date values among the counted sales, including sales of other
            // clients; with no sales all three labels show zero.
            int dayCount =
                handlingSales.Select(s => s.Date).Distinct().Count();
            periodCountTB.Text = dayCount.ToString();
            periodProductCountTB.Text = productCount.ToString();
            periodPriceTB.Text =sum.ToPriceString() + " " + General.Currency;
        }

        #region Filters
        /// <summary>
        /// Accepts every item, so both views show all rows; the constructor attaches it to both
        /// sources.
        /// </summary>
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {

            e.Accepted = true;
        }

        public void EncashmentFilter(object sender, FilterEventArgs e)
        {

            e.Accepted = true;
        }
        #endregion

        #region Refresh
        /// <summary>
        /// Rebinds the grid to the view and refreshes it; any exception is ignored, which leaves
        /// the grid as it was.
        /// </summary>
        public void RefreshSalesGrid()
        {
            try
            {
                salesDataGrid.ItemsSource = ProductsItemslist;
                salesDataGrid.Items.Refresh();
            }
            catch (Exception)
            {

            }
        }

        /// <summary>
        /// Same as RefreshSalesGrid, but for the encashments grid and its view.
        /// </summary>
        public void RefreshEncashmentsGrid()
        {
            try
            {
                encashmentsDataGrid.ItemsSource = EncashmentsItemslist;
                encashmentsDataGrid.Items.Refresh();
            }
            catch (Exception)
            {

            }
        }
        #endregion

        /// <summary>
        /// The cancelled token reaches AddEncashment, which receives it; cancelling does not stop a
        /// GetSalesTotalInfo call that is already running.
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
        /// Forces a load after the error panel was shown.
        /// </summary>
        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            await  InitLocal(true);
        }

        private void printBarcodeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            
        }

        private void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        /// <summary>
        /// Sets the range to the whole current day, from 00:00:00 to 23:59:59 local time.
        /// </summary>
        private void ResetDates()
        {
            DateTime now = DateTime.Now;
            dateFromDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 0, 0, 0);
            dateToDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 23, 59, 59);
        }

        /// <summary>
        /// Each change to the range forces a reload with the new bounds.
        /// </summary>
        private async void selectDateIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            await InitLocal(true);
        }


        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await InitLocal(true);
        }

        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await InitLocal(true);
        }

        /// <summary>
        /// показать панель добавления инкассаций
        /// </summary>
        private void addEncashmentButton_Click(object sender, RoutedEventArgs e)
        {
            // A zero balance blocks the panel; any other balance opens it, and the amount is
            // checked against it later.
            if (totalCash == 0)
            {
                MessageWindows.Stop("В кассе нет средств!", "");
                return;
            }
         
            // Resets the form each time the panel opens, so earlier input is not reused.
            commentTB.Text = "";
            encashmentPriceNUD.Value = 0;

            transparentPanel.Visibility = Visibility.Visible;
            addEditPanel.Visibility = Visibility.Visible;

            // Registers Escape to close the panel the same way hideAddPanelButton_Click does.
            Dashboards.Seller.DashboardWindow.SetOnEscapePressHandler(() =>
            {
                transparentPanel.Visibility = Visibility.Collapsed;
                addEditPanel.Visibility = Visibility.Collapsed;
            });

        }
        // переключения табов продажи\инкассации
        private void TabControl_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The selected tab's header is orange and the other one is grey.
            if (tabControl.SelectedIndex == 0)
            {
                sellsTabItemHeaderTB.Foreground = System.Windows.Media.Brushes.Orange;
                encashmentsTabItemHeaderTB.Foreground = System.Windows.Media.Brushes.DimGray;


            }
            else
            {
                encashmentsTabItemHeaderTB.Foreground = System.Windows.Media.Brushes.Orange;
                sellsTabItemHeaderTB.Foreground = System.Windows.Media.Brushes.DimGray;
            }




        }
        /// <summary>
        /// скрыть панель добавления инкассации
        /// </summary>
        private void hideAddPanelButton_Click(object sender, RoutedEventArgs e)
        {
            transparentPanel.Visibility = Visibility.Collapsed;
            addEditPanel.Visibility = Visibility.Collapsed;
        }

        //регистрируем инкассацию
        private async void addEditButton_Click(object sender, RoutedEventArgs e)
        {
            // A null value comes from an empty field, including after encashmentPriceNUD_GotFocus
            // cleared it.
            if (encashmentPriceNUD.Value == null)
            {
                MessageWindows.Stop("Укажите сумму инкассации!", "");
                return;
            }

         

            string comment = commentTB.Text.Trim();
            // The field's value is converted to decimal before it is compared with totalCash.
            decimal price = (decimal)encashmentPriceNUD.Value.Value;
            if (price == 0)
            {
                MessageWindows.Stop("Укажите сумму инкассации!", "");
                return;
            }

            // An amount above the cash can be capped after confirmation; for example, with 800 in
            // the till and 1000 entered, Yes saves 800 and No cancels.
            if (price > totalCash)
            {
                if (
                    MessageBox.Show(
                        "В кассе есть только " + totalCash.ToPriceString() + "  " + General.Currency + "! Списать всю эту сумму?",
                        "Предупреждение", MessageBoxButton.YesNo, MessageBoxImage.Warning) != MessageBoxResult.Yes)
                    return;
                price = totalCash;
            }
            waitPanel.Visibility = Visibility.Visible;
            waitLabel.Text = "Сохранение данных";


            Encashment encashment = new Encashment();
            encashment.Note = comment;
            encashment.Price = price;

            try
            {

                // Sent with the token from the last load, so Cancel() also reaches this call.
                await Server.Encashments.AddEncashment(encashment, Dashboards.Seller.ShopID,cancellationToken);
            }
            catch (Exception exception)
            {                
                // On failure the panel stays open with the entered values, so the user can try
                // again.
                MessageWindows.Stop("Не удалось сохранить изменения: " + exception.Message, "");
                waitPanel.Visibility = Visibility.Collapsed;
               
                return;
            }

            transparentPanel.Visibility = Visibility.Collapsed;
            addEditPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = Visibility.Collapsed;           
            // A successful save triggers a forced reload, so the list, the cash total and
            // totalCash reflect the new encashment.
            await InitLocal(true);
        }

      
        //выбираем вкладку продаж
        private async void sellsTabItemHeaderTB_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Going back to the sales tab resets the filters to today, all clients and no
            // all-time, then forces a load. Changing allTimeCB or clientCB here can raise their
            // own handlers, each of which also calls InitLocal(true).
            tabControl.SelectedIndex = 0;
            clientFilterPanel.Visibility = Visibility.Visible;
            allTimeCB.IsChecked = false;
            ResetDates();
            clientCB.SelectedIndex = 0;
            disableInitializing = false;
            await InitLocal(true);


        }
        //выбираем вкладку инкассаций
        private void encashmentsTabItemHeaderTB_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Only switches tabs and hides the client filter; encashments were already loaded with
            // the sales, so no reload is needed.
            tabControl.SelectedIndex = 1;
            clientFilterPanel.Visibility = Visibility.Collapsed;
        }
        //при выборе скидки
        private async void clientCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // An index of -1 means the selection was cleared and nothing happens; index 0 picks
            // all clients, and index n picks Discounts[n - 1], so index 3 gives Discounts[2].
            if (clientCB.SelectedIndex > -1)
            {
                if(clientCB.SelectedIndex == 0)
                    SelectedDiscount = null;
                else
                    SelectedDiscount = Discounts[clientCB.SelectedIndex - 1];

                await InitLocal(true);
            }
        }

        //копирование в буфер обмены
        private void copyBarcodeMI_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                var cell = salesDataGrid.CurrentCell;
                // Copies the barcode of the sale under the current cell; any failure, such as
                // having no current cell, is ignored.
                if (salesDataGrid.CurrentCell.Item is Sale sale)
                {
                    Clipboard.SetText(sale.BarCode);
                }
            }
            catch
            {
                // ignored
            }
        }

        private void encashmentPriceNUD_GotFocus(object sender, RoutedEventArgs e)
        {
            // Clearing the value when the inner text box gets focus lets the user type a fresh
            // amount instead of editing the 0 set when the panel opened.
            if (e.OriginalSource is TextBox)
            {
                encashmentPriceNUD.Value = null;
            }
        }

        private async void saleFilterCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            await InitLocal(true);
        }

        private void salesDataGrid_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A plain click leaves SelectedSales as it was and returns before recalculating; only
            // a selection made with Shift or Ctrl replaces SelectedSales with the grid's whole
            // selection.
            if (!General.ShiftKeyPressed && !General.CtrlKeyPressed)
            {
                SelectedViaShiftOrCtrl = false;
                return;
            }
            else
            {
                SelectedSales.Clear();
              
                foreach (var obj in salesDataGrid.SelectedItems)
                {
                    var sale = obj as Sale;
                    SelectedSales.Add(sale);
                }
            
                SelectedViaShiftOrCtrl = true;
            }

            RecalculateCounters();

            //esc - устанавливаем, чтобы кнопка убрала все выделения
          
            Dashboards.Seller.DashboardWindow.SetOnEscapePressHandler(() =>
            {
                salesDataGrid.UnselectAll();
               SelectedSales.Clear();
                RecalculateCounters();
            });
        }

        /// <summary>
        /// Tells the export to write SelectedSales instead of all Sales; a plain click sets it back
        /// to false.
        /// </summary>
        bool SelectedViaShiftOrCtrl;

        /// <summary>
        /// Runs before the grid changes its selection; with Shift or Ctrl held it empties
        /// SelectedSales and recalculates, and SelectionChanged then fills it again from the new
        /// selection.
        /// </summary>
        private void salesDataGrid_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!General.ShiftKeyPressed && !General.CtrlKeyPressed)
                return;
        
           
            SelectedSales.Clear();
           
            

            RecalculateCounters();
        }
       
        /// <summary>
        /// Built from the tab, the client (sales tab only), the shop name and the range; for
        /// example, the sales tab with all clients gives "Продажи &lt;shop&gt; от &lt;from&gt; до
        /// &lt;to&gt;.xlsx", with dates in the current culture's short format.
        /// </summary>
        string GenerateExcelFileName()
        {
            string Name = tabControl.SelectedIndex == 0 ? "Продажи " : " Инкассации ";

            if (tabControl.SelectedIndex == 0 && SelectedDiscount != null)
            {
                Name += SelectedDiscount.ClientName + " ";
            }
         
            Name += Dashboards.Seller.Shop.Name + " ";

            if (allTimeCB.IsChecked == true)
            {
                Name += "за все время";
            }
            else
            {
                var dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                var dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
                Name += "от " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString();
            }
            
            if (SelectedShop != null)
            {
                Name += " " + SelectedShop.Name;
            }
            return Name + ".xlsx";
        }

        private async void exportExcelIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // All loaded sales in grid order by default; after a Shift/Ctrl selection, only the
            // selected sales, sorted by date.
            List<Sale> sales = Sales.ToList();

            if (SelectedViaShiftOrCtrl)
            {
                sales = SelectedSales.OrderBy(s => s.Date).ToList();
            }

            // Both pickers are read even for an all-time export; an empty one leaves its end open.
            var dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
            var dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
            // The dialog suggests the generated name, and nothing is written unless the user
            // confirms.
            System.Windows.Forms.SaveFileDialog saveFileDialog = new System.Windows.Forms.SaveFileDialog
            {
                Filter = "Excel|*.xlsx",
                FileName = GenerateExcelFileName()
            };


            if (saveFileDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                Excel excel = new Excel(saveFileDialog.FileName);

                if (tabControl.SelectedIndex == 0)
                {
                    bool hasColors = sales.Any(item => !String.IsNullOrEmpty(item.Color));
                    bool hasSize = sales.Any(item => !String.IsNullOrEmpty(item.Size));
                    string lastcolumns = null;
                    if (hasColors && hasSize)
                        lastcolumns = "I";
                    else if (!hasColors && !hasSize)
                    {
                        lastcolumns = "G";
                    }
                    else
                    {
                        lastcolumns = "H";
                    }

                    excel.Merge("A1:" + lastcolumns + "1");
                    excel.SetHeaderValue("Продажи " + (SelectedShop != null ? ("магазина '" + SelectedShop.Name + "'") : "по всем магазинам"),
                        -1, 16);
                    excel.NextRow();

                    excel.Merge("A2:" + lastcolumns + "2");
                    excel.SetHeaderValue(allTimeCB.IsChecked == true
                        ? "За все время"
                        : ("От " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString()), -1, 16);
                    excel.NextRow();
                    // Writes a row of empty cells that separates the title rows from the column
                    // headers.
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.NextRow();


                    excel.SetHeaderValue("Дата", -1, 11);
                    excel.SetHeaderValue("Штрих-код", -1, 11);
                    excel.SetHeaderValue("Название", -1, 11);
                    excel.SetHeaderValue("Модель", -1, 11);

                    // The color and size headers are written only when some exported sale has
                    // them, and each data row writes the matching cells under the same checks.
                    if (hasColors)
                        excel.SetHeaderValue("Цвет", -1, 11);
                    if (hasSize)
                        excel.SetHeaderValue("Размер", -1, 11);

                    excel.SetHeaderValue("Кол-во", -1, 11);
                    excel.SetHeaderValue("Сумма", -1, 11);
                    excel.SetHeaderValue("Скидка", -1, 11);
                    excel.SetHeaderValue("Клиент", -1, 11);

                    // Running totals: Sum adds prices, Discount adds discounts, and discountCount
                    // counts rows with a positive discount; for example, discounts of 0, 20 and 15
                    // give 2 / 35.
                    decimal Sum = 0;
                    decimal Discount = 0;

                    int discountCount = 0;
                    foreach (var item in sales)
                    {
                        excel.NextRow();
                        excel.SetValue(item.Date.ToString(), false);
                        excel.SetValue("\u00A0" + item.BarCode, false);
                        excel.SetValue(item.Title, false);
                        excel.SetValue(item.Model, false);
                        if (hasColors)
                            excel.SetValue(item.Color, false);
                        if (hasSize)
                            excel.SetValue(item.Size, false);

                        excel.SetValue(item.Count.ToString(), true);
                        excel.SetValue(item.Price.ToString("0.00"), true);
                        excel.SetValue(item.Discount.ToString("0.00"), true);
                        excel.SetValue(item.ClientName, true);
                        Sum += item.Price;
                        Discount += item.Discount;
                        if (item.Discount > 0)
                            discountCount++;
                    }

                    excel.NextRow();
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);


                    excel.NextRow();
                    excel.SetHeaderValue("Кол-во продаж:", -1, 11);
                    // The sales count is the number of exported rows, so it reflects the
                    // Shift/Ctrl selection when one was used.
                    excel.SetValue(sales.Count.ToString(), false);
                    excel.SetHeaderValue("Сумма продаж:", -1, 11);
                    excel.SetValue(Sum.ToString("0.00") + " грн", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);

                    excel.NextRow();
                    excel.SetHeaderValue("Продаж со скидкой:", -1, 11);
                    excel.SetValue(discountCount + " / " + Discount.ToString("0.00") + " грн", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                }
                else
                {
                    // The encashments sheet has a fixed layout and writes every loaded encashment,
                    // whatever is selected in the sales grid.
                    excel.Merge("A1:F1");
                    excel.SetHeaderValue("Инкассации " + (SelectedShop != null ? ("магазина '" + SelectedShop.Name + "'") : "по всем магазинам"),
                        -1, 16);
                    excel.NextRow();

                    excel.Merge("A2:F2");
                    excel.SetHeaderValue(allTimeCB.IsChecked == true
                        ? "За все время"
                        : ("От " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString()), -1, 16);
                    excel.NextRow();
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.NextRow();


                    excel.SetHeaderValue("Дата", -1, 11);
                    excel.SetHeaderValue("Сумма", -1, 11);
                    excel.SetHeaderValue("Комментарий", -1, 11);
                    foreach (var item in Encashments)
                    {
                        excel.NextRow();
                        excel.SetValue(item.Date.ToString(), false);
                        excel.SetValue(item.Price.ToString("0.00"), true);
                        excel.SetValue(item.Note, false);

                    }

                    excel.NextRow();
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.NextRow();
                    excel.SetHeaderValue("Всего инкассаций на сумму:", -1, 11);
                    // The total is copied from the on-screen label, which already includes the
                    // currency text.
                    excel.SetValue(totalEncashmentsPriceTB.Text, false);


                }

                // The success message appears only after Save completes; an exception from Save is
                // not caught here.
                await excel.Save();

                MessageWindows.Information("Успешно!", "");
            }
        }

        private void newSaleButton_Click(object sender, RoutedEventArgs e)
        {
            // Uses only the first selected sale: its barcode goes to ActivateSklad and the method
            // returns; with nothing selected, the loop does not run and the message is shown.
            foreach (var obj in salesDataGrid.SelectedItems)
            {
                var sale = obj as Sale;

                SellerDashboardWindow.Current.ActivateSklad(sale.BarCode);
                return;
            }

            MessageWindows.Stop("Выберите товар для продажи!", "");
            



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


    }


  
}
