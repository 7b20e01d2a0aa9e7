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
using System.Windows.Input;
using InventoryControl.Entities;
using InventoryControl.Server;
using InventoryControl.Service;
using InventoryControl.Dashboards;
using System.Windows.Media;

namespace InventoryControl.Tools.Seller
{
    public partial class InventarizationSellerUserControl : UserControl
    {
        // Флаг - инициализирован ли user control
        private bool isInitialized = false;
        // Тукущий выделенный продукт в dataGrid
        private Product SelectedProduct;
        // Общ. сумма продаж
        private decimal totalCash = 0;
        /// <summary>
        /// Master list of every product for the shop, ordered by CurrentCount descending once
        /// loading finishes. Barcode lookups for scans and for the report totals search this list,
        /// not the filtered view.
        /// </summary>
        private List<InventarizationProduct> AllProducts = new List<InventarizationProduct>();
        /// <summary>
        /// Counts entered in this session, at most one entry per barcode: AddToCache removes any
        /// older entry before adding the new one. Completing the count adds zero entries for
        /// products never counted, and the whole list is what gets sent to the server.
        /// </summary>
        private List<Inventarization> InventarizationsCache = new List<Inventarization>();
        /// <summary>
        /// Product whose quantity panel is open, or null when none is. While it is set, a scan of a
        /// different product is refused, and a repeated scan of the same product adds one to the
        /// entered quantity.
        /// </summary>
        private InventarizationProduct CurrentHandleProduct = null;
        private CancellationToken cancellationToken;
        private CancellationTokenSource cancellationTokenSource;

        /// <summary>
        /// Counts already saved on the server for today. Products listed here can't be counted
        /// again, and they are left out of the zero entries and hidden from the report.
        /// </summary>
        List<Inventarization> TodayInventarizations;
        /// <summary>
        /// Rows bound to both grids through ProductsItemslist, so the main grid and the report
        /// share one filtered view and both follow IsVisible.
        /// </summary>
        SynchronizedObservableCollection<InventarizationProduct> DataGridProducts;
        CollectionViewSource ProductsSourceList;
        ICollectionView ProductsItemslist;

        // Конструктор
        public InventarizationSellerUserControl()
        {
            InitializeComponent();

            TodayInventarizations = new List<Inventarization>();
            DataGridProducts = new SynchronizedObservableCollection<InventarizationProduct>();

            // ManufacturerFilter runs for every item each time the view is refreshed, so changing
            // IsVisible has no effect on screen until Refresh is called.
            ProductsSourceList = new CollectionViewSource() { Source = DataGridProducts };
            ProductsSourceList.Filter += new FilterEventHandler(ManufacturerFilter);
            ProductsItemslist = ProductsSourceList.View;
        }

        // Данный метод необходимо вызвать перед отображением данного user control!
        // Он инициализирует необходимый для работы данного user control, но довольно ресурсоёмкий объект - так что вызывать его следует в параллельном потоке!
        // Также он загружает список продуктов
        public async Task Init(bool force = false)
        {
            // Берем на себя обработку всех вводов с клавиатуры от считывателя штрихкодов
            BarcodeHandler.SetInputProductHandler(OnInputProduct);

            // Если метод вызывается 2-й раз, по умолчанию считаем, что не нуждаемся в повторной инициализации (т.к. этот процесс достаточно ресурсоёмок)
            if (isInitialized && !force) return;

            // Cleared before any await so that the search handlers, which check isInitialized, do
            // nothing while the lists are emptied and reloaded.
            isInitialized = false;

            // A fresh source on every load, so a Cancel from an earlier load does not cancel the
            // saves made after this one.
            cancellationTokenSource = new CancellationTokenSource();
            cancellationToken = cancellationTokenSource.Token;

            // Прячем панель с ошибкой (если такая есть) - делаем вид, что заново перезагружаем страницу
            loadErrorPanel.Visibility = Visibility.Hidden;
            // While the wait panel is visible, HandleProduct ignores every scan and double click.
            waitPanel.Visibility = Visibility.Visible; // Показываем панель ожидания

            // The lists are emptied before loading, so a failed load leaves empty lists behind the
            // error panel rather than stale rows.
            DataGridProducts.Clear();
            AllProducts.Clear();
            TodayInventarizations.Clear();

            waitLabel.Text = "Загрузка товаров";

            List<Product> products;
            List<Inventarization> inventarizations = null;

            try
            {
                // If either request fails, the method returns early with isInitialized still
                // false, so only a forced Init (the retry button or the refresh icon) can load the
                // page again.
                products = await Products.GetProducts(Dashboards.Seller.ShopID, default(CancellationToken));
            }
            catch (Exception exc)
            {
                loadErrorTextLabel.Text = exc.Message;
                waitPanel.Visibility = Visibility.Hidden;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }

            try
            {
                inventarizations = await Inventarizations.GetTodayInventarizations(Dashboards.Seller.ShopID);
            }
            catch (Exception exc)
            {
                loadErrorTextLabel.Text = exc.Message;
                waitPanel.Visibility = Visibility.Hidden;
                loadErrorPanel.Visibility = Visibility.Visible;
                return;
            }

            // Copied into a field because HandleProduct and the completion step check this list
            // later to block products counted earlier today.
            TodayInventarizations.AddRange(inventarizations);

            foreach (var p in products)
            {
                var product = p;

                InventarizationProduct inventarizationProduct = new InventarizationProduct();
                inventarizationProduct.BarCode = product.BarCode;
                inventarizationProduct.Title = product.Title;
                inventarizationProduct.Model = product.Model;
                inventarizationProduct.Size = product.Size;
                inventarizationProduct.Color = product.Color;
                inventarizationProduct.Price = product.Price;
                inventarizationProduct.CurrentCount = product.CurrentCount;
                inventarizationProduct.IsVisible = true;

                // Matched by barcode only. If two records share a barcode, the first one is used.
                var inventarization = inventarizations.FirstOrDefault(i => i.BarCode == product.BarCode);
                if (inventarization != null)
                {
                    inventarizationProduct.ComingCountString = inventarization.ComingCount.ToString();
                    // Вычисляем недостачу
                    decimal disadvantageCount = -(inventarizationProduct.CurrentCount - inventarization.ComingCount);
                    decimal disadvantageSum = disadvantageCount * inventarizationProduct.Price;
                    // A plus sign is added only to positive values. Negative values already carry
                    // a minus from ToString, and zero gets no sign.
                    inventarizationProduct.DisadvantagesString = (disadvantageCount > 0 ? "+" : "") + disadvantageCount.ToString() + " шт  |  " + (disadvantageSum > 0 ? "+" : "") + disadvantageSum.ToPriceString() + " " + Dashboards.General.Currency;
                }
                else
                {
                    // A dash means the product has not been counted. The completion step tests for
                    // this exact string, so the two places must stay in step.
                    inventarizationProduct.ComingCountString = "-";
                    inventarizationProduct.DisadvantagesString = "-";
                }

                this.AllProducts.Add(inventarizationProduct);
            }

            // If any count exists today, the whole page is blocked, even when only some products
            // were counted. A shop with no products is blocked as well.
            if (inventarizations.Count > 0)
            {
                alreadyWasInvantarizationLabelTB.Text = "Сегодня уже была инвентаризация";
                alreadyWasTodayInventarizationPanel.Visibility = Visibility.Visible;
            }
            else if (products.Count == 0)
            {
                alreadyWasInvantarizationLabelTB.Text = "В базе нет ни одного товара";
                alreadyWasTodayInventarizationPanel.Visibility = Visibility.Visible;
            }

            // Сортируем по актуальному количеству
            AllProducts = AllProducts.OrderByDescending(p => p.CurrentCount).ToList();

            foreach (var product in AllProducts)
            {
                DataGridProducts.Add(product);
            }

            // Отображаем или скрываем колонки с цветом и размером
            this.dataGrid.Columns[3].Visibility = this.DataGridProducts.Any(item => !string.IsNullOrEmpty(item.Color)).ToVisibility();
            // Columns are found by position, 3 for colour and 4 for size, so reordering the
            // columns in the XAML breaks this.
            this.dataGrid.Columns[4].Visibility = this.DataGridProducts.Any(item => !string.IsNullOrEmpty(item.Size)).ToVisibility();


            RefreshDataGrid();

            isInitialized = true;

            waitPanel.Visibility = Visibility.Hidden; // Прячем панель ожидания
        }

        // Метод, в котором задается правило для фильтрации выводимых данных в таблице
        public void ManufacturerFilter(object sender, FilterEventArgs e)
        {
            InventarizationProduct product = e.Item as InventarizationProduct;

            // Throws if the view ever holds an item that is not an InventarizationProduct, because
            // the as cast would give null.
            e.Accepted = product.IsVisible;
        }

        // Метод, в котором задается правило для фильтрации выводимых данных в таблице (График выручки)
        public void EncashmentFilter(object sender, FilterEventArgs e)
        {
            e.Accepted = true;
        }

        // Метод, который обновляет заполнение нашей таблицы данными
        public void RefreshDataGrid()
        {
            try
            {
                // The page-wide setters for the panels and the ItemsSource run inside a catch that
                // swallows every exception, so a failed refresh leaves the grid as it was without
                // any message.
                dataGrid.CommitEdit();
                dataGrid.ItemsSource = ProductsItemslist;
                dataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }

        // Метод, который обновляет заполнение нашей таблицы данными
        public void RefreshReportDataGrid()
        {
            try
            {
                reportDataGrid.ItemsSource = ProductsItemslist;
                reportDataGrid.Items.Refresh();
            }
            catch (Exception) { }
        }

        // Метод, вызываемый при отмене загрузки данного user control'а
        public void Cancel()
        {
            try
            {
                // Before the first Init runs the source is null. The empty catch swallows the
                // exception that causes.
                cancellationTokenSource.Cancel();
            }
            catch { }
        }

        // Обработчик сканирования штрихкода любого товара
        private void OnInputProduct(string barCode)
        {
            // Если была ошибка при загрузке (а значит и инициализации), то ничего не делаем
            if (alreadyWasTodayInventarizationPanel.Visibility == Visibility.Visible) return;
            if (loadErrorPanel.Visibility == Visibility.Visible) return;

            // Matched by exact, case-sensitive barcode, with no trimming.
            var product = AllProducts.FirstOrDefault(p => p.BarCode == barCode);

            // Если товар не найден!
            if (product == null)
            {
                dataGrid.UnselectAll();
                dataGrid.SelectedItem = null;
                dataGrid.SelectedCells.Clear();

                MessageWindows.Stop("Товар с штрихкодом " + barCode + " не найден!");
                return;
            }

            HandleProduct(product);
        }

        // Устанавливаем обработчик закрытия страницы, если это должно быть (т.е. когда уже что-то сделали на этой странице, например внесли какие-либо изменения)
        bool isStarted = false;
        /// <summary>
        /// Registers the close-confirmation handler only once, after the first quantity is
        /// accepted. It is removed again only after a successful save.
        /// </summary>
        private void SetCloseAcceptHandlerIfNeed()
        {
            if (!isStarted)
            {
                isStarted = true;
                Dashboards.Seller.SetAcceptClosePageHandler(() =>
                {
                    if (MessageBox.Show("Вы уверены, что хотите прервать процесс инвентаризации? Все несохраненные данные будут утеряны!", "Предупреждение",
                        MessageBoxButton.YesNo, MessageBoxImage.Warning) == MessageBoxResult.Yes)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                });
            }
        }

        // Метод обработки одного продукта (популируем панели)
        private async void HandleProduct(InventarizationProduct product)
        {
            // Если панель ожидания видима, то ничего не делаем
            if (waitPanel.Visibility == Visibility.Visible) return;

            // Three cases: no product is open, so this one is opened; the open product is scanned
            // again, so its quantity goes up by one; a different product is scanned, so it is
            // refused.
            if (CurrentHandleProduct == null)
            {
                // Проверяем, был ли сегодня инвентаризирован этот товар
                if (this.TodayInventarizations.FirstOrDefault(i => i.BarCode == product.BarCode) != null)
                {
                    MessageWindows.Stop("Сегодня уже была инвентаризация этого товара!");
                    return;
                }

                // Если товар уже был проинвентаризирован и лежит в кешу, то выводим по умолчанию такое же количество проинвентаризированных (С возможностью исправить)
                var cachedInventarization = InventarizationsCache.FirstOrDefault(i => i.BarCode == product.BarCode);
                // A product not counted yet starts at 1, since one scan means one piece is in
                // hand. A recount starts at the cached quantity.
                actualCountNUD.Value = cachedInventarization == null ? 1 : cachedInventarization.ComingCount;

                // Скрываем панель с недостачей, т.к. этот товар еще инвентаризирован не был
                additionalInfoTB.Visibility = Visibility.Hidden;
                additionalInfoTextTB.Visibility = Visibility.Hidden;

                // Set before the panel opens, so a second scan that arrives during setup lands in
                // the increment branch.
                CurrentHandleProduct = product;

                // Инициализируем панель с информацией о редактируемом товаре
                productNameTB.Text = product.Title;
                productSizeTB.Text = product.Size;
                productColorTB.Text = product.Color;
                productModelTB.Text = product.Model;
                productSizePanel.Visibility = (!string.IsNullOrEmpty(product.Size)).ToVisibility();
                colorPanel.Visibility = (!string.IsNullOrEmpty(product.Color)).ToVisibility();
                productModelPanel.Visibility = (!string.IsNullOrEmpty(product.Model)).ToVisibility();
                currentCountTB.Text = product.CurrentCount.ToString();

                // Открываем панель "редактирования"
                transparentPanel.Visibility = Visibility.Visible;
                addEditPanel.Visibility = Visibility.Visible;

                // Запрещаем пользоваться таблицей во время редактирования
                dataGrid.IsEnabled = false;

                // Помимо кнопки "отмена" клавиша Escape тоже отменяет редактирование товара
                Dashboards.Seller.DashboardWindow.SetOnEscapePressHandler(() =>
                {
                    CancelCurrentProductInventarization();
                });
            }
            else if (CurrentHandleProduct == product)
            {
                // Открываем панель "редактирования"
                transparentPanel.Visibility = Visibility.Visible;
                // The panel is already open here. Showing it again matters only when it was hidden
                // some other way.
                addEditPanel.Visibility = Visibility.Visible;

                // Увеличиваем на 1 количество товаров
                actualCountNUD.Value = (actualCountNUD.Value ?? 0) + 1;
            }
            else
            {
                MessageWindows.Stop("Сначала закончите действия с текущим товаром!");
            }
        }

        // При добавлении просто добавляем этот товар в кеш, который будет отправлен на сервер после того, как пройдем всю инвентаризацию
        private async void AddToCache()
        {
            // A null value comes from the focus handler clearing the field. Minimum="0" on the
            // control keeps the value from going negative.
            if (!actualCountNUD.Value.HasValue)
            {
                MessageWindows.Stop("Укажите количество!");
                return;
            }

            // Если для этого товара было сделано кеширование (в этой инвентаризации), удаляем его из кеша, т.к. будет добавлен новый элемент кеша, с актуальным количеством
            var inventarization = InventarizationsCache.FirstOrDefault(i => i.BarCode == this.CurrentHandleProduct.BarCode);
            // Replacing the entry instead of adding a second one keeps one entry per barcode and
            // stops the report totals from counting a product twice.
            if (inventarization != null) InventarizationsCache.Remove(inventarization);

            var newInventarization = new Inventarization();
            newInventarization.BarCode = CurrentHandleProduct.BarCode;
            // Cast to int, so any fraction entered in the control is dropped.
            newInventarization.ComingCount = (int)actualCountNUD.Value.Value;
            // Stores the recorded quantity as loaded. The totals below read CurrentCount again
            // from AllProducts, so the two must agree.
            newInventarization.CurrentCount = CurrentHandleProduct.CurrentCount;
            newInventarization.FullName = CurrentHandleProduct.ToFullName();

            InventarizationsCache.Add(newInventarization);

            CurrentHandleProduct.ComingCountString = newInventarization.ComingCount.ToString();
            // Вычисляем недостачу
            decimal disadvantageCount = -(CurrentHandleProduct.CurrentCount - newInventarization.ComingCount);
            decimal disadvantageSum = disadvantageCount * CurrentHandleProduct.Price;
            CurrentHandleProduct.DisadvantagesString = (disadvantageCount > 0 ? "+" : "") + disadvantageCount.ToString() + " шт  |  " + (disadvantageSum > 0 ? "+" : "") + disadvantageSum.ToPriceString() + " " + Dashboards.General.Currency;

            // Cleared before the grids refresh, so that another scan in the meantime opens a new
            // panel instead of incrementing this one.
            CurrentHandleProduct = null;

            // Разрешаем пользоваться таблицей после редактирования
            dataGrid.IsEnabled = true;

            // In report mode the dim overlay stays, because the report panel sits on it. Only the
            // main grid view hides the overlay.
            if (reportPanel.Visibility == Visibility.Visible)
            {
                RefreshReportDataGrid();
            }
            else
            {
                RefreshDataGrid();

                // Закрываем панель "редактирования"
                transparentPanel.Visibility = Visibility.Hidden;
            }
            addEditPanel.Visibility = Visibility.Hidden;

            // Убираем обработчик нажатия клавиши Enter
            Dashboards.Seller.DashboardWindow.UnsetOnEnterPressHandler();

            // Если мы на данный момент просматриваем таблицу с недочетом
            if (reportPanel.Visibility == Visibility.Visible)
            {
                // Recomputes the report total from the whole cache so that editing a row in the
                // report updates the figure at the top. This must match the rules in
                // completeInventarizationButton_Click.
                int totalDisadvantageCount = 0;
                decimal totalDisadvantageSum = 0;
                foreach (var i in InventarizationsCache)
                {
                    bool isDisadvantage = false;
                    // Any mismatch counts when stock was recorded. When the recorded stock is 0 or
                    // below, only a surplus counts.
                    if (i.CurrentCount > 0)
                    {
                        if (i.ComingCount < i.CurrentCount)
                        {
                            isDisadvantage = true;
                        }
                        else if (i.ComingCount > i.CurrentCount)
                        {
                            isDisadvantage = true;
                        }
                    }
                    else
                    {
                        if (i.ComingCount > i.CurrentCount)
                        {
                            isDisadvantage = true;
                        }
                    }

                    if (isDisadvantage)
                    {
                        var product = AllProducts.FirstOrDefault(p => p.BarCode == i.BarCode);
                        if (product != null)
                        {
                            // Summed with its sign, so shortages and surpluses cancel out in the
                            // total. Example: -2 on one product and +2 on another gives 0 pieces.
                            int disadvantage = -(product.CurrentCount - i.ComingCount);
                            decimal sum = disadvantage * product.Price;

                            totalDisadvantageCount += disadvantage;
                            totalDisadvantageSum += sum;
                        }
                    }
                }

                // Обновляем общее количество недостачи
                inventarizationsDisadvantageCountTB.Text = (totalDisadvantageCount > 0 ? "+" : "") + totalDisadvantageCount.ToString() + " шт  |  " + (totalDisadvantageSum > 0 ? "+" : "") + totalDisadvantageSum.ToPriceString() + " " + Dashboards.General.Currency;
            }
        }

        // Если была ошибка загрузки товаров, то перезагружаем страницу
        private async void reloadByErrorButton_Click(object sender, RoutedEventArgs e)
        {
            await Init(force: true);
        }

        // Как только обнуляют текст в текстбоксе поиска, выводим весь список товаров
        private void searchTB_TextChanged(object sender, TextChangedEventArgs e)
        {
            // Clearing the box shows every row again. A typed query filters only on Enter or on
            // the search icon.
            if (searchTB.Text.Trim() == "")
            {
                foreach (var product in DataGridProducts)
                {
                    product.IsVisible = true;
                }

                this.ProductsItemslist.Refresh();
            }
        }

        // Метод, который срабатывает при нажатии на кнопку "Отмена" при добавлении товара
        private void hideAddPanelButton_Click(object sender, RoutedEventArgs e)
        {
            CancelCurrentProductInventarization();
        }

        // Отмена инвентаризации текущего продукта
        private void CancelCurrentProductInventarization()
        {
            // Закрываем панель "редактирования"
            CurrentHandleProduct = null;
            transparentPanel.Visibility = Visibility.Hidden;
            addEditPanel.Visibility = Visibility.Hidden;
            dataGrid.IsEnabled = true;
        }

        // Метод, который срабатывает при нажатии на иконку поиска
        private void searchIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Если страница еще не загрузилась, то ничего не делаем
            if (!isInitialized) return;

            // Filters by lower-case, trimmed text by setting IsVisible on each row. Refresh then
            // applies that to the shared view.
            Search.FilterInventariationProducts(this.searchTB.Text.Trim().ToLower(), DataGridProducts);
            this.ProductsItemslist.Refresh();
        }

        // Метод, который срабатывает при нажатии на иконку обновления страницы
        private async void refreshIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            await Init(force: true);
        }

        // Метод, который срабатывает при нажатии на кнопку "Добавить" при редактировании выбранного товара
        private async void addEditButton_Click(object sender, RoutedEventArgs e)
        {
            SetCloseAcceptHandlerIfNeed();
            // This method is async void and is not awaited, so any exception it throws is not
            // caught here.
            AddToCache();
        }

        // Метод, который срабатывает при нажатии на кнопку "Начать", говорящую, что стоит приступить к инвентаризации
        private void startInventarizationButton_Click(object sender, RoutedEventArgs e)
        {

        }

        // Метод, который срабатывает при нажатии на кнопку "Завершить", говорящую, что завершили инвентаризацию
        private async void completeInventarizationButton_Click(object sender, RoutedEventArgs e)
        {
            // Если ничего не было проинвентаризированно, то ничего не делаем
            if (InventarizationsCache.Count == 0)
            {
                MessageWindows.Stop("Нет ни одной проведенной инвентаризации!");
                return;
            }

            waitLabel.Text = "Проверка инвентаризации...";

            waitPanel.Visibility = Visibility.Visible;

            // A fixed pause shown with the wait panel, during which scans are ignored.
            await Task.Delay(1500);

            // Необходимо одним запросом добавить все товары, которые были проинвентаризированы
            // Также необходимо пометить товары, количество проинвентаризированных у которых 0 - так как при добавлении этого товара
            // в список проинвентаризированых у них все равно автоматически указывается >0 количество
            foreach (var product in AllProducts)
            {
                // Every product that was neither counted in this session nor counted earlier today
                // is added as counted zero. This is why, after completion, every remaining stock
                // item shows up as a shortage.
                if (!InventarizationsCache.Any(i => i.BarCode == product.BarCode) && !TodayInventarizations.Any(i => i.BarCode == product.BarCode)) // Если нет в текущей инвентаризации
                {
                    var newInventarization = new Inventarization();
                    newInventarization.BarCode = product.BarCode;
                    newInventarization.ComingCount = 0;
                    newInventarization.CurrentCount = product.CurrentCount;
                    newInventarization.FullName = product.ToFullName();

                    InventarizationsCache.Add(newInventarization);

                    product.ComingCountString = newInventarization.ComingCount.ToString();
                    // Вычисляем недостачу
                    decimal disadvantageCount = -(product.CurrentCount - newInventarization.ComingCount);
                    decimal disadvantageSum = disadvantageCount * product.Price;
                    product.DisadvantagesString = (disadvantageCount > 0 ? "+" : "") + disadvantageCount.ToString() + " шт  |  " + (disadvantageSum > 0 ? "+" : "") + disadvantageSum.ToPriceString() + " " + Dashboards.General.Currency;
                }
            }

            // Редактируем видимость панели с части товаров - скрываем все те, по которым уже делалась сегодня инвентаризация
            bool isAnyReport = false;
            foreach (var product in AllProducts)
            {
                // Первый способ определения недостачи - если у товара нет указанного в кеше ComingCount и актуальное его количество более 0
                if (product.CurrentCount > 0 && (product.ComingCountString == "-"))
                {
                    isAnyReport = true;
                }

                // Rows from earlier today are hidden from the report because they are not part of
                // this count. IsVisible changed here also hides them in the main grid later.
                if (this.TodayInventarizations.Any(i => i.BarCode == product.BarCode))
                {
                    product.IsVisible = false;
                }
            }

            // Второй способ определения недостачи - если ComingCount != CurrentCount
            int totalDisadvantageCount = 0;
            decimal totalDisadvantageSum = 0;
            foreach (var i in InventarizationsCache)
            {
                bool isDisadvantage = false;
                // Same rule as in AddToCache: any mismatch counts when stock was recorded, and
                // only a surplus counts when the recorded stock is 0 or below.
                if (i.CurrentCount > 0)
                {
                    if (i.ComingCount < i.CurrentCount)
                    {
                        isDisadvantage = true;
                        isAnyReport = true;
                    }
                    else if (i.ComingCount > i.CurrentCount)
                    {
                        isDisadvantage = true;
                        isAnyReport = true;
                    }
                }
                else
                {
                    if (i.ComingCount > i.CurrentCount)
                    {
                        isDisadvantage = true;
                        isAnyReport = true;
                    }
                }

                var product = AllProducts.FirstOrDefault(p => p.BarCode == i.BarCode);
                // Products whose count matches are hidden, so the report lists only differences.
                // They stay in the cache and are saved with the rest.
                if (!isDisadvantage)
                {
                    if (product != null)
                    {
                        product.IsVisible = false;
                    }
                }
                else
                {
                    if (product != null)
                    {
                        int disadvantageCount = -(product.CurrentCount - i.ComingCount);
                        decimal disadvantageSum = disadvantageCount * product.Price;

                        totalDisadvantageCount += disadvantageCount;
                        totalDisadvantageSum += disadvantageSum;
                    }
                }
            }

            // Обновляем общее количество недостачи
            inventarizationsDisadvantageCountTB.Text = (totalDisadvantageCount > 0 ? "+" : "") + totalDisadvantageCount.ToString() + " шт  |  " + (totalDisadvantageSum > 0 ? "+" : "") + totalDisadvantageSum.ToPriceString() + " " + Dashboards.General.Currency;

            // Если есть хоть 1 товар, на котором заметили недостачу
            if (isAnyReport)
            {
                // Отображаем или скрываем колонки с цветом и размером
                this.reportDataGrid.Columns[3].Visibility = this.DataGridProducts.Any(item => !string.IsNullOrEmpty(item.Color)).ToVisibility();
                this.reportDataGrid.Columns[4].Visibility = this.DataGridProducts.Any(item => !string.IsNullOrEmpty(item.Size)).ToVisibility();

                RefreshReportDataGrid();
                // Applies the IsVisible changes made above. The same view also drives the main
                // grid.
                ProductsItemslist.Refresh();

                transparentPanel.Visibility = Visibility.Visible;
                this.reportPanel.Visibility = Visibility.Visible;
                this.waitPanel.Visibility = Visibility.Hidden;
            }
            else // Если ничего нет, то отправляем информацию на сервер и отображаем сообщение, что все успешно
            {
                waitLabel.Text = "Сохранение данных";

                try
                {
                    // Sends the whole cache, zero entries included, in one request. On failure the
                    // cache keeps those zero entries, so a second press of Complete adds no
                    // duplicates.
                    await Server.Inventarizations.AddInventarizations(Dashboards.Seller.ShopID, InventarizationsCache, cancellationToken);
                }
                catch (Exception exc)
                {
                    MessageWindows.Stop("Не удалось сохранить изменения: " + exc.Message + "\r\nПопробуйте заново!");
                    waitPanel.Visibility = Visibility.Hidden;
                    return;
                }

                // Clearing the close handler after a save means leaving the page no longer asks
                // for confirmation.
                Dashboards.Seller.SetAcceptClosePageHandler(null);
                waitPanel.Visibility = Visibility.Hidden;
                alreadyWasInvantarizationLabelTB.Text = "Инвентаризация прошла успешно!";
                alreadyWasTodayInventarizationPanel.Visibility = Visibility.Visible;
            }
        }

        // Метод, который срабатывает при двойном клике по одной из строк таблицы - выбор товара, который изменяем
        private void dataGrid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var currentCell = dataGrid.CurrentCell;
            // Uses the current cell, so the row the click landed on may differ from the selected
            // row.
            var product = dataGrid.CurrentCell.Item as InventarizationProduct;
            if (product != null) HandleProduct(product);
        }

        // Метод, срабатывающий при нажатии клавиши в поисковике
        private void searchTB_KeyDown(object sender, KeyEventArgs e)
        {
            // Marks key presses in the search box as coming from the control. BarcodeHandler reads
            // this flag.
            BarcodeHandler.CharFromControl = true;

            // Если страница еще не загрузилась, то ничего не делаем
            if (e.Key != Key.Return || !isInitialized) return;

            Search.FilterInventariationProducts(this.searchTB.Text.Trim().ToLower(), DataGridProducts);
            this.ProductsItemslist.Refresh();
        }

        // Метод, который срабатывает при нажатии на кнопку "Сохранить" во время отчета
        private async void saveInventarizationButton_Click(object sender, RoutedEventArgs e)
        {
            waitLabel.Text = "Сохранение данных";
            waitPanel.Visibility = Visibility.Visible;

            try
            {
                // While the report is open, a failure leaves it and the cache as they were, so
                // pressing Save again retries the same data.
                await Server.Inventarizations.AddInventarizations(Dashboards.Seller.ShopID, InventarizationsCache, cancellationToken);
            }
            catch (Exception exc)
            {
                MessageWindows.Stop("Не удалось сохранить изменения: " + exc.Message + "\r\nПопробуйте заново!");
                waitPanel.Visibility = Visibility.Hidden;
                return;
            }

            Dashboards.Seller.SetAcceptClosePageHandler(null);
            reportPanel.Visibility = Visibility.Hidden;
            waitPanel.Visibility = Visibility.Hidden;
            alreadyWasInvantarizationLabelTB.Text = "Инвентаризация прошла успешно!";
            alreadyWasTodayInventarizationPanel.Visibility = Visibility.Visible;
        }

        // Метод, который срабатывает при двойном клике по одной из строк таблицы отчета
        private void reportDataGrid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var currentCell = reportDataGrid.CurrentCell;
            var product = reportDataGrid.CurrentCell.Item as InventarizationProduct;
            // A product chosen from the report reopens the quantity panel. AddToCache then
            // refreshes the report and its total.
            if (product != null) HandleProduct(product);
        }

        private void actualCountNUD_KeyDown(object sender, KeyEventArgs e)
        {
        }

        private void dataGrid_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            var p = e.Key;
        }

        private void dataGrid_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
        }

        // Запрещаем редактирование, должны редактировать через нужное окно
        private void dataGrid_KeyDown(object sender, KeyEventArgs e)
        {
            // Swallows every key press on the grid, including navigation keys, so quantities can
            // only be changed through the panel.
            e.Handled = true;
        }

        private void actualCountNUD_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
        }

        // Копирование штрихкода товара
        private void copyBarcodeMI_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // Копируем штрихкод из выбранной строки в буфер обмена
                var currentCell = dataGrid.CurrentCell;
                var product = dataGrid.CurrentCell.Item as InventarizationProduct;
                if (product != null) Clipboard.SetText(product.BarCode);
            }
            catch { }
        }

        // Метод, который очищает указанное количество, когда фокус получает его текстовое поле
        private void actualCountNUD_GotFocus(object sender, RoutedEventArgs e)
        {
            // Если фокус получило текстовое поле
            if (e.OriginalSource is TextBox)
            {
                // Clearing on focus lets a typed number replace the old one. If the user leaves
                // the field empty, Add refuses with a message.
                actualCountNUD.Value = null;
            }
        }
    }
}
