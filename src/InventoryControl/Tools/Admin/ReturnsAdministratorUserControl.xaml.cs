/*
 * Loads product returns from the server for one shop or for every shop over a chosen period, shows
 * them in a filterable grid with count and amount totals, and exports them to an Excel file. Init
 * is the single load path: it cancels any earlier load, queries each shop in turn, attaches client
 * names, applies the client filter, refills the shared Returns collection and recomputes the
 * footer. The shop and client combo boxes, the date controls and the retry button all end in Init;
 * picking a specific shop reaches it indirectly, by resetting the client combo, whose handler then
 * calls Init. Shift-selection in the grid swaps the footer totals for the selected rows, and
 * Escape or a plain click restores the totals over the whole list.
 */
using InventoryControl.Dashboards;
using InventoryControl.Entities;
using InventoryControl.One;
using InventoryControl.Server;
using InventoryControl.Service;
using InventoryControl.Service.ExcelFactory;
using InventoryControl.Tools.Seller;
using MahApps.Metro.Controls;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Forms;
using System.Windows.Input;

/// <summary>
/// Контрол возвратов
/// </summary>
namespace InventoryControl.Tools.Admin
{
    public partial class ReturnsAdministratorUserControl : System.Windows.Controls.UserControl
    {
        #region Variables

        // Отмена загрузки
        private CancellationToken cancellationToken;
        /// <summary>
        /// Replaced on every Init after the previous source has been cancelled, so only the most
        /// recent load holds a live token.
        /// </summary>
        private CancellationTokenSource cancellationTokenSource;

        // Завершена ли инициализация
        private bool isInitialized;

        // Список возвратов
        private SynchronizedObservableCollection<Return> Returns;

        // Список товаров в коллекции, который нужен для фильтров
        private System.Windows.Data.CollectionViewSource ProductsSourceList;

        // Текущий список товаров, который показывает datagrid
        private ICollectionView ProductsItemslist;

        // Выбранные товары, чтобы подчитать кол-во в футере
        private List<Return> SelectedItems = new List<Return>();

        // Выбранный филиал для фильтра
        private Shop SelectedShop = null;

        // Выбранный клиент для фильтра
        private Discount SelectedDiscount = null;

        // Список всех клиентов выбранного филиала
        private List<Discount> Discounts = null;

        // Если из статистика нажимаем просмотр истории по клиенту за весь выбранный период, то мы берем даты из статистики и загружаем всю историю по клиенту за этот период
        private DateTime? customDateFrom = null;
        private DateTime? customDateTo = null;
        /// <summary>
        /// Lets the first selection of "all shops" trigger a load; later re-selections of that
        /// entry, while no shop was selected, only restore the flag and keep the data already
        /// shown.
        /// </summary>
        private bool firstInititialized = false;

        #endregion

        #region Constructor

        /// <summary>
        /// Инициализация компонентов контрола возвратов
        /// </summary>
        public ReturnsAdministratorUserControl()
        {
            // Must run first: ResetDates below writes to the date pickers, which exist only after
            // the XAML has been loaded.
            InitializeComponent();

            // Создаем список возвратов
            Returns = new SynchronizedObservableCollection<Return>();

            // Создаем список товаров по списку возвратов, чтобы применять фильтры
            ProductsSourceList = new CollectionViewSource { Source = Returns };

            // Подписываем на фильтр
            ProductsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);

            // Получаем список
            ProductsItemslist = ProductsSourceList.View;

            // Сбрасываем даты
            ResetDates();
        }
        
        #endregion

        #region Init

        /// <summary>
        /// Инициализация контрола
        /// </summary>
        public async Task Init()
        {
            SelectedItems.Clear();
            BarcodeHandler.SetInputProductHandler(null);
            isInitialized = false;
            // The earlier load is cancelled before the new source is made. The token is copied
            // into a local so that a load still waiting on the server checks its own, now
            // cancelled, token after its await and quits without touching the grid.
            Cancel();
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;
            CancellationToken token = cancellationToken;

            loadErrorPanel.Visibility = Visibility.Collapsed;
            waitPanel.Visibility = System.Windows.Visibility.Visible;

            // With "all time" checked the server gets the full DateTime range. Otherwise the
            // picked dates are also kept in customDateFrom and customDateTo, so a later ResetDates
            // restores them instead of today.
            DateTime dateFrom = DateTime.MinValue;
            DateTime dateTo = DateTime.MaxValue;
            if (allTimeCB.IsChecked == false)
            {
                // An empty picker leaves its end of the range open.
                dateFrom = dateFromDTP.SelectedDate ?? DateTime.MinValue;
                dateTo = dateToDTP.SelectedDate ?? DateTime.MaxValue;
                customDateFrom = dateFrom;
                customDateTo = dateTo;
            }

            // With no shop selected, every shop known to the admin dashboard is queried, one after
            // another.
            List<Shop> shops = new List<Shop>();
            if (SelectedShop != null)
            {
                shops.Add(SelectedShop);
            }
            else
            {
                shops.AddRange(Dashboards.Admin.Shops);
            }

            List<Return> returns = new List<Return>();
            // Shops are loaded strictly in sequence; the wait label names the shop whose request
            // is pending, and the results are appended in shop order.
            foreach (Shop shop in shops)
            {
                waitLabel.Text = "Загрузка данных магазина '" + shop.Name + "'";
                List<Return> shopReturns = null;
                try
                {
                    shopReturns = await Server.Returns.GetReturns(shop.ID, dateFrom, dateTo);
                }
                catch (Exception ex)
                {
                    // A failure after this load was superseded is ignored silently. Any other
                    // failure stops the whole load and shows the message with a retry button,
                    // leaving Returns as it was.
                    if (token.IsCancellationRequested)
                    {
                        return;
                    }
                    loadErrorTextLabel.Text = ex.Message;
                    waitPanel.Visibility = Visibility.Collapsed;
                    loadErrorPanel.Visibility = Visibility.Visible;
                    return;
                }

                // Even a successful response is dropped if a newer Init has started meanwhile.
                if (token.IsCancellationRequested)
                {
                    return;
                }

                // Если клиент не выбран, записываем имена клиентов в возвраты
                if (SelectedDiscount == null)
                {
                    // Each return gets the name from the first of the shop's discounts with the
                    // same ClientID. A return with no matching discount keeps whatever ClientName
                    // it already had.
                    foreach (Entities.Return item in shopReturns)
                    {
                        Discount discount = shop.Discounts.FirstOrDefault(d => d.ClientID == item.ClientID);
                        if (discount != null)
                        {
                            item.ClientName = discount.ClientName;
                        }
                    }
                }

                returns.AddRange(shopReturns);
            }

            // Если выбрали клиента с бонусной картой, мы скрываем столбец клиент, так как тут все одинаковые
            if (SelectedDiscount != null)
            {
                // The grid's last column is hidden while a single client is selected and shown
                // again for all clients.
                returnsDataGrid.Columns[returnsDataGrid.Columns.Count - 1].Visibility = Visibility.Collapsed;
            }
            else
            {
                returnsDataGrid.Columns[returnsDataGrid.Columns.Count - 1].Visibility = Visibility.Visible;
            }

            // Делаем перерасчет кол-ва
            decimal totalReturnsProducts = 0;
            decimal totalReturnsPrice = 0;
            // Returns is rebuilt from scratch, keeping only rows of the selected client. For
            // example, with client 7 selected and rows for clients 7, 3 and 7, only the two rows
            // for client 7 remain.
            Returns.Clear();
            foreach (Entities.Return item in returns)
            {
                if (SelectedDiscount == null || SelectedDiscount.ClientID == item.ClientID)
                {                  
                    totalReturnsPrice += item.PriceWithDiscount;
                    totalReturnsProducts += item.Count;
                    Returns.Add(item);
                }
            }

            // Показываем колонки цвет и размер если есть товары с таким свойством
            returnsDataGrid.Columns[3].Visibility = (Returns.Any(item => !string.IsNullOrEmpty(item.Color))).ToVisibility();
            returnsDataGrid.Columns[4].Visibility = (Returns.Any(item => !string.IsNullOrEmpty(item.Size))).ToVisibility();

            // Пересчитываем на экране
            RecalculateCounters(Returns.ToList());

            // Обновляем
            RefreshSalesGrid();

            // Инициализация завершена
            isInitialized = true;
            waitPanel.Visibility = Visibility.Collapsed;
        }      

        /// <summary>
        /// Фильтр по производителю
        /// </summary>
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {
            // Accepts every item, so the view always shows the whole Returns collection.
            e.Accepted = true;
        }

        /// <summary>
        /// Фильтр по инкассации
        /// </summary>
        public void EncashmentFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        /// <summary>
        /// Обновляет товары в datagrid в соответствии с фильтрами
        /// </summary>
        public void RefreshSalesGrid()
        {
            try
            {
                // The view is reassigned and then refreshed so the grid picks up rows that were
                // added after the previous binding.
                returnsDataGrid.ItemsSource = ProductsItemslist;
                returnsDataGrid.Items.Refresh();
            }
            catch (Exception)
            {
            }
        }
        
        /// <summary>
        /// Отмена инициализации
        /// </summary>
        public void Cancel()
        {
            try
            {
                // Before the first Init the source is null; the empty catch swallows that, so
                // Cancel can be called at any time. Init stops after each server call once its
                // token is cancelled.
                cancellationTokenSource.Cancel();
            }
            catch
            {

            }
        }

        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            // Repeats the whole load with the current shop, client and dates.
            await Init();
        }

        private void printBarcodeIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        private void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }
        #endregion

        #region Events       
        /// <summary>
        /// Обновление списка филиалов
        /// </summary>
        public void RefreshShopsList()
        {
            // Index 0 always means "all shops", so the shop at list position i sits at combo index
            // i + 1.
            shopCB.Items.Clear();
            shopCB.Items.Add("Все магазины");
            foreach (Shop shop in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(shop.Name);
            }

            if (SelectedShop != null)
            {
                for (int i = 0; i < Dashboards.Admin.Shops.Count; i++)
                {
                    if (SelectedShop.ID == Dashboards.Admin.Shops[i].ID)
                    {
                        // For example, if the selected shop is third in the list (position 2), the
                        // combo selects index 3. The match is by ID, so a rebuilt shop list still
                        // finds it.
                        shopCB.SelectedIndex = i + 1;
                        break;
                    }
                }
            }

            // Falls back to "all shops" when nothing is selected, including when the previously
            // selected shop is no longer in the list.
            if (shopCB.SelectedIndex == -1)
            {
                shopCB.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// Выбрали филиал
        /// </summary>
        private async void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Every shop change puts the date pickers back to the last custom range or to today
            // before anything is reloaded.
            isInitialized = false;
            ResetDates();

            // Index -1 occurs while RefreshShopsList clears the items; nothing is loaded in that
            // state.
            if (shopCB.SelectedIndex == -1)
            {
                return;
            }

            if (shopCB.SelectedIndex == 0)
            {
                clientCB.Items.Clear();
                clientFilterPanel.Visibility = Visibility.Collapsed;
                SelectedDiscount = null;

                // The data is reloaded only if a specific shop was selected before; otherwise
                // everything is already loaded, except on the very first selection.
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
                // Combo index minus one maps back to the shop list; for example, index 1 is the
                // first shop.
                Shop shop = Dashboards.Admin.Shops[shopCB.SelectedIndex - 1];
                // Re-selecting the shop that is already active changes nothing and skips the
                // reload.
                if (SelectedShop != null && shop.ID == SelectedShop.ID)
                {
                    isInitialized = true;
                    return;
                }

                SelectedShop = shop;

                // Заполняем клиентов
                clientCB.Items.Clear();
                clientCB.Items.Add("Все клиенты");
                // The discounts are sorted by ClientID and kept in this field, so combo item k+1
                // and Discounts[k] always refer to the same client.
                Discounts = SelectedShop.Discounts.OrderBy(d => d.ClientID).ToList();
                foreach (Discount discount in Discounts)
                {
                    clientCB.Items.Add(discount.ClientName + " - " + discount.ToString());
                }
                // Setting the index on the freshly filled list raises clientCB_SelectionChanged,
                // which performs the Init for the newly selected shop.
                clientCB.SelectedIndex = 0;
                clientFilterPanel.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Сброс периода дат
        /// </summary>
        private void ResetDates()
        {
            // A range saved by an earlier Init takes priority over today's dates.
            if (customDateFrom != null)
            {
                dateFromDTP.SelectedDate = customDateFrom;
                dateToDTP.SelectedDate = customDateTo;
            }
            else
            {
                DateTime now = DateTime.Now;
                // Today runs from midnight to 23:59:59; for example, on the 5th the range is the
                // 5th 00:00:00 to the 5th 23:59:59.
                dateFromDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 0, 0, 0);
                dateToDTP.SelectedDate = new DateTime(now.Year, now.Month, now.Day, 23, 59, 59);
            }
        }

        /// <summary>
        /// Формируем список по  выбранным датам
        /// </summary>
        private async void selectDateIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Reloads with the dates currently in the pickers, which Init also stores as the new
            // custom range.
            returnsDataGrid.Focus();
            await Init();
        }

        /// <summary>
        /// Все время
        /// </summary>
        private async void allTimeCB_Checked(object sender, RoutedEventArgs e)
        {
            await Init();
        }

        /// <summary>
        /// Не все время
        /// </summary>
        private async void allTimeCB_Unchecked(object sender, RoutedEventArgs e)
        {
            await Init();
        }
      
        #endregion     
        /// <summary>
        /// Выгрузка в Excel
        /// </summary>
        private async void exportExcelIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Only the date part is used for the headings and file name; an empty picker gives the
            // extreme DateTime value.
            DateTime dateFrom = (dateFromDTP.SelectedDate ?? DateTime.MinValue).Date;
            DateTime dateTo = (dateToDTP.SelectedDate ?? DateTime.MaxValue).Date;

            SaveFileDialog dialog = new SaveFileDialog()
            {
                Filter = "Excel|*.xlsx",
                FileName = GenerateExcelFileName()
            };

            // Nothing is written unless the user confirms a file in the save dialog.
            if (dialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                try
                {
                    // Отображать ли цвет и размер или нет
                    bool colorColumn = Returns.Any(item => !string.IsNullOrEmpty(item.Color));
                    bool sizeColumn = Returns.Any(item => !string.IsNullOrEmpty(item.Size));

                    string lastColumn = null;
                    // The sheet has seven fixed columns (A to G), plus one each for color and
                    // size: with both present the last column is I, with one it is H, with none it
                    // is G.
                    if (colorColumn && sizeColumn)
                    {
                        lastColumn = "I";
                    }
                    else
                    {
                        if (!colorColumn && !sizeColumn)
                        {
                            lastColumn = "G";
                        }
                        else
                        {
                            lastColumn = "H";
                        }
                    }

                    Excel excel = new Excel(dialog.FileName);

                    // The first two rows are merged across the full table width to hold the title
                    // and the period.
                    excel.Merge("A1:" + lastColumn + "1");

                    excel.SetHeaderValue(("Возвраты " + (SelectedShop == null ? "по всем магазинам" : "магазина '" + SelectedShop.Name + "'")), -1, 16);
                    excel.NextRow();
                    excel.Merge("A2:" + lastColumn + "2");

                    excel.SetHeaderValue((allTimeCB.IsChecked == true ? "За все время" : ("От " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString())) ?? "", -1, 16);
                    excel.NextRow();
                    // Eight empty cells form a spacer row between the headings and the column
                    // titles.
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.SetValue("", false);
                    excel.NextRow();

                    // The column titles are written in the same order, with the same optional
                    // color and size columns, as the data cells below, so every value lands under
                    // its title.
                    excel.SetHeaderValue("Дата", -1, 11);
                    excel.SetHeaderValue("Штрих-код", -1, 11);
                    excel.SetHeaderValue("Название", -1, 11);
                    excel.SetHeaderValue("Модель", -1, 11);
                    if (colorColumn)
                    {
                        excel.SetHeaderValue("Цвет", -1, 11);
                    }
                    if (sizeColumn)
                    {
                        excel.SetHeaderValue("Размер", -1, 11);
                    }
                    excel.SetHeaderValue("Кол-во", -1, 11);
                    excel.SetHeaderValue("Сумма с учетом скидки", -1, 11);
                    excel.SetHeaderValue("Примечание", -1, 11);

                    int totalCount = 0;
                    decimal totalPrice = 0;
                    // The rows are written on a thread-pool thread from the Returns collection the
                    // grid shows; the totals captured by the lambda are read only after the await
                    // completes.
                    await Task.Run(() =>
                    {
                        foreach (Entities.Return item in Returns)
                        {
                            excel.NextRow();

                            excel.SetValue(item.Date.ToString(), false);
                            // Each barcode is written with a leading no-break space (U+00A0), so
                            // the cell text is never purely digits.
                            excel.SetValue("\u00A0" + item.BarCode, false);
                            excel.SetValue(item.Title, false);
                            excel.SetValue(item.Model, false);

                            if (colorColumn)
                            {
                                excel.SetValue(item.Color, false);
                            }
                            if (sizeColumn)
                            {
                                excel.SetValue(item.Size, false);
                            }

                            // Only the count and amount cells pass true as the second argument;
                            // all text cells pass false.
                            excel.SetValue(item.Count.ToString(), true);
                            excel.SetValue(item.PriceWithDiscount.ToString("0.00"), true);
                            excel.SetValue(item.Note, false);

                            // Totals are summed from the exported rows themselves, so they match
                            // the sheet even when they differ from the on-screen footer, which may
                            // show only a selection.
                            totalCount += item.Count;
                            totalPrice += item.PriceWithDiscount;
                        }
                    });
                    excel.NextRow();

                    // A spacer row of nine empty cells separates the data from the footer.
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

                    excel.SetHeaderValue("Всего:", -1, 11);
                    // The footer gives totalCount and totalPrice from the loop above, over every
                    // exported row.
                    excel.SetValue(totalCount.ToString(), false);
                    excel.SetHeaderValue("На сумму:", -1, 11);
                    excel.SetValue(totalPrice.ToPriceString() + " " + General.Currency, false);

                    // The success message appears only after the file has been saved; any
                    // exception during building or saving is shown with its message instead.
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
        /// Генерируем название файла для сохранения
        /// </summary>
        private string GenerateExcelFileName()
        {
            // For example, a period choice with one shop gives "Возвраты от <from> до <to> <shop
            // name>.xlsx"; the dates use the current culture's short date format.
            string fileName = "Возвраты ";
            if (allTimeCB.IsChecked == true)
            {
                fileName += "за все время";
            }
            else
            {
                DateTime dateFrom = (dateFromDTP.SelectedDate ?? DateTime.MinValue).Date;
                DateTime dateTo = (dateToDTP.SelectedDate ?? DateTime.MaxValue).Date;
                fileName += "от " + dateFrom.ToShortDateString() + " до " + dateTo.ToShortDateString();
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

        /// <summary>
        /// Выбрали клиента
        /// </summary>
        private async void clientCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Index -1 occurs while the combo's items are cleared and is ignored, so no load
            // starts for an empty list.
            if (clientCB.SelectedIndex > -1)
            {
                if (clientCB.SelectedIndex == 0)
                {
                    SelectedDiscount = null;
                }
                else
                {
                    // Index 0 is "all clients"; for example, index 2 selects Discounts[1], the
                    // second client in ClientID order.
                    SelectedDiscount = Discounts[clientCB.SelectedIndex - 1];
                }
                await Init();
            }
        }

        /// <summary>
        /// Скопировать штрих-код
        /// </summary>
        private void copyBarcodeMI_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                var celectedObject = returnsDataGrid.CurrentCell;
                // The barcode comes from the row of the grid's current cell, not from the row
                // selection; anything that fails here is ignored and the clipboard stays
                // unchanged.
                Return workingProduct = returnsDataGrid.CurrentCell.Item as Return;
                if (workingProduct != null)
                {
                    System.Windows.Clipboard.SetText(workingProduct.BarCode);
                }
            }
            catch { }
        }

        /// <summary>
        /// Выделили возвраты
        /// </summary>
        private void returnsDataGrid_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Selection is tracked only while Shift is held; without it the footer keeps the
            // totals for the full list.
            if (!General.ShiftKeyPressed)
            {
                return;
            }

            SelectedItems.Clear();
            foreach (object item in returnsDataGrid.SelectedItems)
            {
                Return element = item as Return;
                SelectedItems.Add(element);
            }

            // Пересчитываем цены и кол-во на экране
            RecalculateCounters(SelectedItems);

            // Escape is bound to undo the selection: the rows are deselected and the footer goes
            // back to the totals over all of Returns.
            Dashboards.Admin.DashboardWindow.SetOnEscapePressHandler(delegate
            {
                returnsDataGrid.UnselectAll();
                SelectedItems.Clear();
                // Пересчитываем цены и кол-во на экране
                RecalculateCounters(Returns.ToList());
            });
        }

        /// <summary>
        /// Пересчитываем цену и кол-во
        /// </summary>
        private void RecalculateCounters(List<Return> returns)
        {
            // Sums count and discounted price over the given rows. For example, rows with count 2
            // at 100 and count 1 at 50 show "3" and 150 in price format with the currency
            // appended.
            decimal totalReturnsPrice = 0;
            decimal totalReturnCount = 0;
            
            foreach (Return item in returns)
            { 
                // With a client selected, rows of other clients are left out of both totals,
                // whichever list was passed in.
                if (SelectedDiscount == null || SelectedDiscount.ClientID == item.ClientID)
                {
                    totalReturnsPrice += item.PriceWithDiscount;
                    totalReturnCount += item.Count;
                }
            }

            totalReturnsTB.Text = totalReturnCount.ToString();
            totalReturnsPriceTB.Text = totalReturnsPrice.ToPriceString() + " " + General.Currency;
        }

        /// <summary>
        /// Клик по продажам
        /// </summary>
        private void returnsDataGrid_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A click without Shift drops any multi-row selection from the footer and shows the
            // totals for the whole list again.
            if (!General.ShiftKeyPressed)
            {
                SelectedItems.Clear();
                RecalculateCounters(Returns.ToList());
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
    }
}
