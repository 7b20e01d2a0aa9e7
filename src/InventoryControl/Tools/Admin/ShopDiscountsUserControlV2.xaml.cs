/*
 * A WPF panel for viewing and changing one shop's client discounts. The constructor builds one
 * ClientDiscount row per discount, and AddUI wires each row's delete and edit callbacks back into
 * this control. One overlay panel handles both adding and editing: its confirm button's caption
 * says which mode it is in, and EditDiscount and EditUIItem hold the target while editing. Each
 * change is sent to Server.Shops first. Shop.Discounts, UIItems and discountsPanel are updated
 * only after the server call succeeds, so the three stay in step. Import copies discounts from
 * another shop in Dashboards.Admin.Shops whose client names this shop lacks.
 */
using InventoryControl.Entities;
using InventoryControl.Server;
using MahApps.Metro.Controls.Dialogs;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace InventoryControl.Tools.Admin
{
    /// <summary>
    /// Interaction logic for ShopDiscountsUserControlV2.xaml
    /// </summary>
    public partial class ShopDiscountsUserControlV2 : UserControl
    {
        Action OnClosing = null, OnCancel = null;

        Shop Shop = null;
        string Currency = null;
        Visual DeleteVisual;
        Style IconGrayStyle;
        decimal USDToUAH = -1;

        Border currentOrderImageBorder = null;
        /// <summary>
        /// Set when a sklad border is toggled; shopCB_DropDownOpened reads it to decide whether to
        /// offer saving.
        /// </summary>
        private bool haveChanges = false;

        SolidColorBrush selectedBorderColor = Brushes.Gold;
        public ShopDiscountsUserControlV2()
        {
            InitializeComponent();
        }

        private Shop selectedShop = null;
        /// <summary>
        /// Every row that AddUI creates, in the same order as discountsPanel.Children; the search
        /// filter walks this list rather than the panel.
        /// </summary>
        List<GeneralUserControls.ClientDiscount> UIItems = new List<GeneralUserControls.ClientDiscount>();
        /// <summary>
        /// Set by a row's edit callback and read by addButton_Click_1 when the confirm caption is
        /// the save caption; EditUIItem is the row to refresh after the save.
        /// </summary>
        Entities.Discount EditDiscount = null;
        GeneralUserControls.ClientDiscount EditUIItem = null;
        public ShopDiscountsUserControlV2(Shop shop, Action onClosing, Action onCancel)
        {
            InitializeComponent();

            OnClosing = onClosing;
            OnCancel = onCancel;

            Shop = shop;

            // FindResource throws if either resource key is missing from the resource chain.
            DeleteVisual = (Visual)FindResource("appbar_delete");
            IconGrayStyle = (Style)FindResource("controlIconsGrayStyle");

            titleTB.Text = "Скидки магазина '" + shop.Name + "'";

            // The combo starts with "%" and the general currency string; addButton_Click_1 maps
            // the selected text back to a DiscountType.
            discountTypesCB.Items.Add("%");
            discountTypesCB.Items.Add(Dashboards.General.Currency);
            discountTypesCB.SelectedIndex = 0;
            foreach (Discount d in shop.Discounts)
                AddUI(d);
        }

        public void Init()
        {

        }

        private async void completeButton_Click(object sender, RoutedEventArgs e)
        {
            await SaveShop();
        }
        private async Task SaveShop()
        {
        }

        private void skladButton_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Border skladButton = sender as Border;
            // Compares brushes by reference against the shared Brushes.Gold instance. Any border
            // not holding that instance becomes gold on its first click; a gold one turns white.
            if (skladButton.BorderBrush == selectedBorderColor)
            {
                skladButton.BorderBrush = Brushes.White;
            }
            else
            {
                skladButton.BorderBrush = selectedBorderColor;
            }

            haveChanges = true;
        }

        private void Image_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {

        }

        private void shopCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

        }

        private async void shopCB_DropDownOpened(object sender, EventArgs e)
        {
            // On No, pending changes are dropped by clearing the flag. On Yes, the flag is left to
            // SaveShop.
            if (haveChanges == true)
            {
                if (MessageBox.Show("Сохранить изменения скидок текущего магазина?", "Предупреждение", MessageBoxButton.YesNo, MessageBoxImage.Warning) == MessageBoxResult.Yes)
                {
                    await SaveShop();
                }
                else
                    haveChanges = false;
            }
        }

        private void cancelButton_Click(object sender, RoutedEventArgs e)
        {
            // Runs the cancel callback before the closing callback. Both are set only by the
            // three-argument constructor.
            OnCancel();
            OnClosing();
        }

        private void TextBox_TextChanged(object sender, TextChangedEventArgs e)
        {
            // Matching is a case-insensitive substring test on ClientID, not on the client name. A
            // search of only spaces trims to empty and shows every row.
            string search = searchTB.Text.Trim().ToLower();
            if (search == "")
            {
                foreach (var u in UIItems)
                    u.Visibility = Visibility.Visible;
            }
            else
            {
                foreach (var u in UIItems)
                {
                    // Rows with a null ClientID are hidden whenever the search is not empty.
                    if (u.Discount.ClientID != null && u.Discount.ClientID.Trim().ToLower().Contains(search))
                        u.Visibility = Visibility.Visible;
                    else
                        u.Visibility = Visibility.Collapsed;
                }
            }
        }

        private void AddUI(Discount discount)
        {
            // Declared before construction so the two callbacks capture the variable. They run
            // later, after ui holds the new row, and use it to find their own row.
            GeneralUserControls.ClientDiscount ui = null;
            ui = new GeneralUserControls.ClientDiscount(discount, async delegate
            {
                waitLabel.Text = "Удаление";
                waitPanel.Visibility = Visibility.Visible;
                try
                {
                    // The server delete runs first. If it throws, the row and Shop.Discounts stay
                    // unchanged and only the wait panel is hidden.
                    await Server.Shops.DeleteDiscount(Shop, discount);
                }
                catch(Exception ex)
                {
                    MessageWindows.Stop("Не удалось: " + ex.Message, "");
                    waitPanel.Visibility = Visibility.Collapsed;
                    return;
                }
                waitPanel.Visibility = Visibility.Collapsed;
                Shop.Discounts.Remove(discount);
                UIItems.Remove(ui);
                discountsPanel.Children.Remove(ui);
            }, delegate
            {
                EditDiscount = discount;
                EditUIItem = ui;
                // The client name goes into clientIDTB. The caption "Сохранить" switches
                // addButton_Click_1 into edit mode.
                clientIDTB.Text = discount.ClientName;
                discountValueNUD.Value = (double)discount.Value;
                discountTypesCB.Text = discount.TypeString;
                addButton.Content = "Сохранить";
                addEditPanel.Visibility = Visibility.Visible;
                transparentPanel.Visibility = Visibility.Visible;
            });
            discountsPanel.Children.Add(ui);
            UIItems.Add(ui);
        }

        private void addButton_Click(object sender, RoutedEventArgs e)
        {
            clientIDTB.Text = "";
            discountValueNUD.Value = 1;

            // Restores the add caption, which addButton_Click_1 checks to choose between adding
            // and editing.
            addButton.Content = "Добавить";
            addEditPanel.Visibility = Visibility.Visible;
            transparentPanel.Visibility = Visibility.Visible;
        }

        private async void addButton_Click_1(object sender, RoutedEventArgs e)
        {
            string client = clientIDTB.Text.Trim();
            if (client == "")
            {
                MessageWindows.Stop("Введите имя клиента!", "");
                return;
            }

            // A blank numeric field leaves Value null; the cast below needs a value.
            if (!discountValueNUD.Value.HasValue)
            {
                MessageWindows.Stop("Введите значение скидки!", "");
                return;
            }
            decimal discountValue = (decimal)discountValueNUD.Value.Value;
            string richAdd = discountTypesCB.Text;
            var d = new Discount();
            // Only these four texts set d.Type; any other text leaves it as a new Discount holds
            // it. For "%", 100 is accepted and 100.5 is rejected.
            switch (richAdd)
            {
                case "%":
                    d.Type = DiscountType.Percent;
                    if (discountValue > 100)
                    {
                        MessageWindows.Stop("Скидка не может быть больше 100%!", "");
                        return;
                    }
                    break;
                case "$":
                    d.Type = DiscountType.USD;
                    break;
                case "грн":
                    d.Type = DiscountType.UAH;
                    break;
                case "руб":
                    d.Type = DiscountType.RUB;
                    break;
            }

            if (addButton.Content.ToString() == "Добавить")
            {
                d.Value = discountValue;

                // ClientIDs that parse as integers are collected; others are ignored. The next ID
                // is the largest plus one. Example: "3", "10", "x" give [3, 10], so the new ID is
                // 11. With no numeric IDs, LastOrDefault returns 0 and the ID is 1.
                List<int> ids = new List<int>();
                foreach (Discount di in Shop.Discounts)
                {
                    int id = 0;
                    if (int.TryParse(di.ClientID, out id))
                        ids.Add(id);
                }
                ids.Sort();
                int lastId = ids.LastOrDefault() + 1;

                d.ClientID = lastId.ToString();
                d.ClientName = client;

                waitLabel.Text = "Сохранение";
                waitPanel.Visibility = Visibility.Visible;
                try
                {
                    // Shop.Discounts and the row are added only after the server accepts. On
                    // failure the overlay stays open with the typed values.
                    await Server.Shops.AddDiscount(Shop, d);
                }
                catch (Exception ex) {
                    MessageWindows.Stop("Сохранить не удалось: " + ex.Message, "");
                    waitPanel.Visibility = Visibility.Collapsed;
                    return;
                }
                waitPanel.Visibility = Visibility.Collapsed;
                Shop.Discounts.Add(d);
                AddUI(d);

                discountsScrollViewer.ScrollToBottom();
                addEditPanel.Visibility = Visibility.Collapsed;
                transparentPanel.Visibility = Visibility.Collapsed;
            }
            else
            {
                // Old values are saved because the shared EditDiscount object is changed before
                // the server call. The catch puts them back so the local object does not disagree
                // with what the server kept.
                decimal oldValue = EditDiscount.Value;
                DiscountType oldType = EditDiscount.Type;
                string oldName = EditDiscount.ClientName;

                EditDiscount.Value = discountValue;
                EditDiscount.Type = d.Type;
                EditDiscount.ClientName = client;

                waitLabel.Text = "Сохранение";
                waitPanel.Visibility = Visibility.Visible;
                try
                {
                    await Server.Shops.EditDiscount(Shop, EditDiscount);
                }
                catch (Exception ex)
                {
                    MessageWindows.Stop("Сохранить не удалось: " + ex.Message, "");
                    EditDiscount.Value = oldValue;
                    EditDiscount.Type = oldType;
                    EditDiscount.ClientName = oldName;
                    waitPanel.Visibility = Visibility.Collapsed;
                    return;
                }
                // The row's text boxes are refreshed only after a successful save. ToString
                // supplies the shown value-and-type text.
                EditUIItem.clientIDTB.Text = EditDiscount.ClientName;
                EditUIItem.discountTB.Text = EditDiscount.ToString();
                waitPanel.Visibility = Visibility.Collapsed;

                addEditPanel.Visibility = Visibility.Collapsed;
                transparentPanel.Visibility = Visibility.Collapsed;
            }
        }

        private void cancelAddButton_Click(object sender, RoutedEventArgs e)
        {
            addEditPanel.Visibility = Visibility.Collapsed;
            transparentPanel.Visibility = Visibility.Collapsed;
        }

        private void showImporPanelButton_Click(object sender, RoutedEventArgs e)
        {
            // Import needs at least one other shop. The current shop is left out of the list by
            // ID.
            if (Dashboards.Admin.Shops.Count <= 1)
            {
                MessageWindows.Stop("У вас 1 магазин!", "");
                return;
            }

            importShopCB.Items.Clear();
            foreach (Shop shop in Dashboards.Admin.Shops)
                if(shop.ID != Shop.ID)
                    importShopCB.Items.Add(shop.Name);
            importShopCB.SelectedIndex = 0;

            importPanel.Visibility = Visibility.Visible;
            transparentPanel.Visibility = Visibility.Visible;
        }

        private void cancelImportButton_Click(object sender, RoutedEventArgs e)
        {
            importPanel.Visibility = Visibility.Collapsed;
            transparentPanel.Visibility = Visibility.Collapsed;
        }

        private async void importButton_Click(object sender, RoutedEventArgs e)
        {
            // The shop is found by display name, so if two shops share a name the first one in
            // Dashboards.Admin.Shops is used.
            Shop select = Dashboards.Admin.Shops.FirstOrDefault(s => s.Name == importShopCB.Text);
            if (select == null)
            {
                MessageWindows.Stop("Магазин не найден!", "");
                return;
            }
            waitLabel.Text = "Импорт...";
            waitPanel.Visibility = Visibility.Visible;

            // IDs come from the same numeric-maximum rule as adding, then count up by one for each
            // imported discount.
            List<int> ids = new List<int>();
            foreach (Discount di in Shop.Discounts)
            {
                int id = 0;
                if (int.TryParse(di.ClientID, out id))
                    ids.Add(id);
            }
            ids.Sort();
            int ID = ids.LastOrDefault() + 1;

            foreach (Discount d in select.Discounts)
            {
                // The name check is exact and case-sensitive. Each imported discount is added to
                // Shop.Discounts at once, so a name repeated in the source shop is imported only
                // once.
                if (!Shop.Discounts.Any(p => p.ClientName == d.ClientName))
                {
                    Discount newD = new Discount();
                    newD.ClientID = ID.ToString();
                    // ID is incremented before the server call, so a failed add leaves a gap.
                    // Example: with a largest ID of 5 and three imports where the second fails,
                    // the new IDs are 6 and 8.
                    ID++;
                    newD.ClientName = d.ClientName;
                    newD.Type = d.Type;
                    newD.Value = d.Value;
                    try
                    {
                        await Server.Shops.AddDiscount(Shop, newD);
                    }
                    catch { continue; }
                    Shop.Discounts.Add(newD);
                    AddUI(newD);
                }
            }
            waitPanel.Visibility = Visibility.Collapsed;
            importPanel.Visibility = Visibility.Collapsed;
            transparentPanel.Visibility = Visibility.Collapsed;
        }
    }
}
