/*
 * Lists the admin's shops as rows built in code and handles adding, editing and deleting them,
 * plus setting the currency and the printer user's credentials. Init reads the shared
 * Dashboards.Admin.Shops list and either builds one row per shop with CreateUI or, when the list
 * is empty, routes the admin to the currency panel first. Each row's delete and edit handlers
 * close over its shop and its border or label. The edit handler stores the shop and its title
 * label in SelectedShop and SelectedShopTitleLabel, which completeAddButton_Click then uses in
 * save mode. Every server call shows waitPanel and hides it again on success or failure.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Shapes;

namespace InventoryControl.Tools.Admin
{
    public partial class ShopsUserControl : UserControl
    {
        /// <summary>
        /// Vector shapes and styles are looked up once in the constructor and shared by every row
        /// that CreateUI builds.
        /// </summary>
        Visual DeleteVisual;
        Visual EditVisual;

        Style IconGrayStyle;
        Style ImageIconStyle;

        /// <summary>
        /// Set only by a row's edit icon and read by completeAddButton_Click in save mode, so save
        /// mode always refers to the last row the admin opened for editing.
        /// </summary>
        Entities.Shop SelectedShop;
        TextBlock SelectedShopTitleLabel;

        public ShopsUserControl()
        {
            InitializeComponent();
            // FindResource throws if a key is not found, so the control cannot be constructed
            // without these four resources.
            DeleteVisual = (Visual)FindResource("appbar_delete");
            EditVisual = (Visual)FindResource("appbar_edit");
            IconGrayStyle = (Style)FindResource("controlIconsGrayStyle");
            ImageIconStyle = (Style)FindResource("imageIconButton");
        }

        public void Init()
        {
            // With no shops, no rows are built: a missing currency opens the currency panel with
            // its cancel button hidden, so the admin must save a currency before doing anything
            // else; otherwise only the button that opens that panel is shown.
            if (Dashboards.Admin.Shops.Count == 0)
            {
                if (string.IsNullOrEmpty(Dashboards.General.Currency))
                {
                    cancelsetCurrencyButton.Visibility = Visibility.Collapsed;
                    setCurrencyPanel.Visibility = Visibility.Visible;
                    return;
                }
                else
                {
                    showSetCurrencyPanelButton.Visibility = Visibility.Visible;
                    return;
                }
            }
            foreach (var shop in Dashboards.Admin.Shops)
            {
                CreateUI(shop);
            }
        }

        /// <summary>
        /// Builds one bordered row for the shop and appends it to usersPanel. Its handlers capture
        /// this shop, border and label, so later deletes and edits act on exactly this row without
        /// any lookup.
        /// </summary>
        void CreateUI(Entities.Shop shop)
        {
            var border = new Border();
            usersPanel.Children.Add(border);
            border.Padding = new Thickness(15, 10, 5, 10);
            border.Background = Brushes.White;
            border.BorderBrush = Brushes.Silver;
            border.BorderThickness = new Thickness(1);
            border.CornerRadius = new CornerRadius(1);
            border.Margin = new Thickness(0, 5, 0, 0);


            var panel = new DockPanel();
            border.Child = panel;


            // Children docked Right are placed right to left in the order they are added, so
            // delete ends up rightmost, then edit, then discounts. The name label is added last
            // and, as the DockPanel's last child, fills the remaining space on the left.
            var deleteIcon = new Rectangle();
            panel.Children.Add(deleteIcon);
            deleteIcon.SetValue(DockPanel.DockProperty, Dock.Right);
            deleteIcon.Margin = new Thickness(0, 0, 5, 0);
            deleteIcon.Style = IconGrayStyle;
            deleteIcon.Height = 16;
            deleteIcon.Width = 14;
            deleteIcon.VerticalAlignment = VerticalAlignment.Center;
            deleteIcon.Cursor = System.Windows.Input.Cursors.Hand;
            deleteIcon.MouseLeftButtonDown += async (s, e) =>
            {
                // Deletion needs two Yes answers in a row; any other answer to either prompt
                // leaves the shop untouched.
                if (MessageBox.Show("Все данные по этому магазину будут утеряны! Хотите продолжить?", "Предупреждение",
                    MessageBoxButton.YesNo, MessageBoxImage.Warning) != MessageBoxResult.Yes) return;
                if (MessageBox.Show("Подтвердите еще раз!", "Предупреждение",
                   MessageBoxButton.YesNo, MessageBoxImage.Warning) != MessageBoxResult.Yes) return;


                waitLabel.Text = "Удаление магазина";
                waitPanel.Visibility = Visibility.Visible;
                try
                {
                    // The local list and the row change only after the server call succeeds; on an
                    // exception both stay as they were and only the error is shown.
                    await Server.Shops.DeleteShop(shop.ID);
                    Dashboards.Admin.Shops.Remove(shop);
                    usersPanel.Children.Remove(border);
                    // Removing the last shop brings back the currency button, matching what Init
                    // shows for an empty list.
                    if (Dashboards.Admin.Shops.Count == 0)
                    {
                        showSetCurrencyPanelButton.Visibility = Visibility.Visible;
                    }
                }
                catch (Exception exc)
                {
                    MessageWindows.Stop("Ошибка: " + exc.Message);
                }
                // Reached on both success and failure because the catch does not return.
                waitPanel.Visibility = Visibility.Collapsed;
            };
            // The rectangle is painted only where the shared vector visual is opaque, so the icon
            // takes its colour from the rectangle's style rather than from the visual.
            var deleteBrush = new VisualBrush();
            deleteBrush.Stretch = Stretch.Fill;
            deleteBrush.Visual = DeleteVisual;
            deleteIcon.OpacityMask = deleteBrush;



            var editIcon = new Rectangle();
            panel.Children.Add(editIcon);
            editIcon.SetValue(DockPanel.DockProperty, Dock.Right);
            editIcon.Margin = new Thickness(0, 0, 8, 0);
            editIcon.Style = IconGrayStyle;
            editIcon.Height = 16;
            editIcon.Width = 14;
            editIcon.VerticalAlignment = VerticalAlignment.Center;
            editIcon.Cursor = System.Windows.Input.Cursors.Hand;
            var editBrush = new VisualBrush();
            editBrush.Stretch = Stretch.Fill;
            editBrush.Visual = EditVisual;
            editIcon.OpacityMask = editBrush;



            var discountsIcon = new Image();
            panel.Children.Add(discountsIcon);
            discountsIcon.SetValue(DockPanel.DockProperty, Dock.Right);
            discountsIcon.Margin = new Thickness(0, 0, 8, 0);
            discountsIcon.Style = ImageIconStyle;
            discountsIcon.Source = Service.Utils.LoadBitmapFromResource("sale.jpg");
            discountsIcon.Width = 20;
            discountsIcon.VerticalAlignment = VerticalAlignment.Center;



            var usernameLabel = new TextBlock();
            panel.Children.Add(usernameLabel);
            usernameLabel.Text = shop.Name;
            usernameLabel.FontSize = 14;
            usernameLabel.VerticalAlignment = VerticalAlignment.Center;


            // Replaces everything on the dashboard with the discounts editor for this shop. The
            // first callback rebuilds a fresh ShopsUserControl, with Init, in its place, so the
            // list is reloaded from Dashboards.Admin.Shops rather than reusing this instance.
            discountsIcon.MouseLeftButtonDown += (s, e1) =>
            {
                var window = Dashboards.Admin.DashboardWindow;
                window.dashboardPanel.Children.Clear();

                var ui = new ShopDiscountsUserControlV2(shop, () =>
                {
                    window.dashboardPanel.Children.Clear();
                    var shopsUserControl = new ShopsUserControl();
                    shopsUserControl.Init();
                    window.dashboardPanel.Children.Add(shopsUserControl);
                }, () => { });
                window.dashboardPanel.Children.Add(ui);
            };



            editIcon.MouseLeftButtonDown += async (s, e) =>
            {
                // Fills the shared add/edit form from the shop and sets the button caption to
                // "Сохранить", which completeAddButton_Click treats as save mode.
                shopNameTB.Text = shop.Name;
                loginTB.Text = shop.SellerLogin;
                passwordTB.Text = shop.SellerPassword;
                completeAddButton.Content = "Сохранить";
                SelectedShop = shop;
                SelectedShopTitleLabel = usernameLabel;
                addEditPanel.Visibility = Visibility.Visible;
                // Escape hides the form without saving; the shop is not modified until the save
                // button is pressed.
                Dashboards.Admin.DashboardWindow.SetOnEscapePressHandler(() =>
                {
                    addEditPanel.Visibility = Visibility.Collapsed;
                });
            };
        }

        private async void completeAddButton_Click(object sender, RoutedEventArgs e)
        {
            // The caption is the only mode flag: "Сохранить" means edit SelectedShop, any other
            // caption means add a new shop.
            var isSaveMode = completeAddButton.Content.ToString() == "Сохранить";
            
            var shopName = shopNameTB.Text.Trim();
            // Inputs are trimmed before checking, so a name made only of spaces counts as empty.
            if (shopName == string.Empty)
            {
                MessageWindows.Stop("Введите название магазина!");
                return;
            }
            // Case-insensitive duplicate check, so "Shop A" is rejected when "shop a" exists. It
            // is skipped in save mode, which also lets an edited shop keep its own name.
            if (!isSaveMode && Dashboards.Admin.Shops.Any(s=> s.Name.ToLower() == shopName.ToLower()))
            {
                MessageWindows.Stop("Магазин с таким названием уже есть!");
                return;
            }
            var userLogin = loginTB.Text.Trim();
            if (userLogin == string.Empty)
            {
                MessageWindows.Stop("Введите логин реализатора!");
                return;
            }
            var userPassword = passwordTB.Text.Trim();
            // Length is measured after trimming: "  1234567 " becomes "1234567", 7 characters, and
            // is rejected.
            if (userPassword.Length < 8)
            {
                MessageWindows.Stop("Длина пароля не может быть меньше 8 символов!");
                return;
            }

            waitPanel.Visibility = Visibility.Visible;

            if (isSaveMode)
            {
                waitLabel.Text = "Сохранение магазина";
                // The old values are kept because the shop object is changed before the server
                // call; the catch restores them so the local list matches the server when the edit
                // fails.
                var oldName = SelectedShop.Name;
                var oldLogin = SelectedShop.SellerLogin;
                var oldPassword = SelectedShop.SellerPassword;

                try
                {
                    SelectedShop.Name = shopName;
                    SelectedShop.SellerLogin = userLogin;
                    SelectedShop.SellerPassword = userPassword;

                    await Server.Shops.EditShop(SelectedShop);
                    // The row's label and the form are updated only on success; after a failure
                    // the form stays open with the entered values.
                    SelectedShopTitleLabel.Text = shopName;
                    addEditPanel.Visibility = Visibility.Collapsed;
                }
                catch (Exception exc)
                {
                    MessageWindows.Stop("Сохранить не удалось: " + exc.Message);
                    SelectedShop.Name = oldName;
                    SelectedShop.SellerLogin = oldLogin;
                    SelectedShop.SellerPassword = oldPassword;
                }
            }
            else
            {
                waitLabel.Text = "Добавление магазина";
                var shop = new Entities.Shop();
                shop.Name = shopName;
                shop.SellerLogin = userLogin;
                shop.SellerPassword = userPassword;
                // A new shop starts with an empty discount list rather than null.
                shop.Discounts = new List<Entities.Discount>();

                try
                {
                    // The shop is added to the shared list and gets a row only after the server
                    // accepts it.
                    await Server.Shops.AddShop(shop);
                    Dashboards.Admin.Shops.Add(shop);
                    CreateUI(shop);
                    addEditPanel.Visibility = Visibility.Collapsed;
                    // Once a shop exists the currency button is hidden, the reverse of what the
                    // delete handler does for the last shop.
                    showSetCurrencyPanelButton.Visibility = Visibility.Collapsed;
                }
                catch (Exception exc)
                {
                    MessageWindows.Stop("Добавить не удалось: " + exc.Message);
                }
            }
            waitPanel.Visibility = Visibility.Collapsed;
        }

        private void cancelAddButton_Click(object sender, RoutedEventArgs e)
        {
            addEditPanel.Visibility = Visibility.Collapsed;
        }

        private void addButton_Click(object sender, RoutedEventArgs e)
        {
            completeAddButton.Content = "Добавить";
            shopNameTB.Text = "";
            loginTB.Text = "";
            passwordTB.Text = "";
            shopNameTB.Focus();
            addEditPanel.Visibility = Visibility.Visible;
            Dashboards.Admin.DashboardWindow.SetOnEscapePressHandler(() =>
            {
                addEditPanel.Visibility = Visibility.Collapsed;
            });
        }

        private void cancelsetCurrencyButton_Click(object sender, RoutedEventArgs e)
        {
            setCurrencyPanel.Visibility = Visibility.Collapsed;
        }

        private async void saveCurrencyButton_Click(object sender, RoutedEventArgs e)
        {
            waitPanel.Visibility = Visibility.Visible;
            waitLabel.Text = "Сохранение данных...";
            // The combo box text is sent as typed or selected; no check is made that it is
            // non-empty.
            var currency = currencyCB.Text;
            try
            {
                await Server.Config.SetCurrency(currency);
                // The shared currency is updated only after the server call succeeds, so Init and
                // the currency panel read the saved value.
                Dashboards.General.Currency = currency;
                showSetCurrencyPanelButton.Visibility = Visibility.Visible;
                // Re-shows the cancel button that Init hides on a first-time setup, so later
                // openings of the panel can be dismissed.
                cancelsetCurrencyButton.Visibility = Visibility.Visible;
                setCurrencyPanel.Visibility = Visibility.Collapsed;
            }
            catch (Exception exc)
            {
                MessageWindows.Stop("Сохранить не удалось: " + exc.Message);
            }
            waitPanel.Visibility = Visibility.Collapsed;
        }

        private void showSetCurrencyButton_Click(object sender, RoutedEventArgs e)
        {
            // Prefills the combo box with the current currency; Escape closes the panel without
            // saving.
            currencyCB.Text = Dashboards.General.Currency;
            setCurrencyPanel.Visibility = Visibility.Visible;
            Dashboards.Admin.DashboardWindow.SetOnEscapePressHandler(() =>
            {
                setCurrencyPanel.Visibility = Visibility.Collapsed;
            });
        }

        private void newShopButton_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
        }

        private void newShopButton_MouseLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
        }

        /// <summary>
        /// Encodes the checked permission boxes as letters in a fixed order: add "a", change "c",
        /// print "p", delete "d". With only add and print checked, options is "ap".
        /// </summary>
        private async void completeAddPrinterUserCredintialsButton_Click(object sender, RoutedEventArgs e)
        {
            var login = printerUserLoginTB.Text.Trim();
            var password = printerUserPasswordTB.Text.Trim();
            var options = "";
            if (addOptionCB.IsChecked == true) options += "a";
            if (changeOptionCB.IsChecked == true) options += "c";
            if (printOptionCB.IsChecked == true) options += "p";
            if (deleteOptionCB.IsChecked == true) options += "d";

            // The shared PrinterUser is updated before the server call and restored from these
            // saved values if the call throws, so a failed save leaves it unchanged.
            var oldUsername = Dashboards.Admin.PrinterUser.Username;
            var oldPassword = Dashboards.Admin.PrinterUser.Password;
            var oldOptions = Dashboards.Admin.PrinterUser.Options;
            Dashboards.Admin.PrinterUser.Username = login;
            Dashboards.Admin.PrinterUser.Password = password;
            Dashboards.Admin.PrinterUser.Options = options;

            waitPanel.Visibility = Visibility.Visible;
            try
            {
                await Server.Users.EditPrinterUser(login, password, options);
            }
            catch (Exception exc)
            {
                MessageWindows.Stop("Сохранить не удалось: " + exc.Message);
                Dashboards.Admin.PrinterUser.Username = oldUsername;
                Dashboards.Admin.PrinterUser.Password = oldPassword;
                Dashboards.Admin.PrinterUser.Options = oldOptions;
                // The failure path hides the wait panel and returns early, leaving the credentials
                // panel open with the entered values.
                waitPanel.Visibility = Visibility.Collapsed;
                return;
            }
            waitPanel.Visibility = Visibility.Collapsed;
            addEditPrinterUserPanel.Visibility = Visibility.Collapsed;
        }

        private void cancelPrinterUserCredintialsButton_Click(object sender, RoutedEventArgs e)
        {
            // Resets the text boxes to the stored credentials; the checkboxes are not reset here
            // but are reloaded whenever the panel is opened again.
            printerUserLoginTB.Text = Dashboards.Admin.PrinterUser.Username;
            printerUserPasswordTB.Text = Dashboards.Admin.PrinterUser.Password;
            addEditPrinterUserPanel.Visibility = Visibility.Collapsed;
        }

        private void printerUserCredintialsOpenButton_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
        }

        private void printerUserCredintialsOpenButton_MouseLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
        }

        private void printerUserCredintialsOpenButton_Click(object sender, RoutedEventArgs e)
        {
            printerUserLoginTB.Text = Dashboards.Admin.PrinterUser.Username;
            printerUserPasswordTB.Text = Dashboards.Admin.PrinterUser.Password;
            // Each checkbox is checked when its letter appears anywhere in the stored options
            // string, the same letters completeAddPrinterUserCredintialsButton_Click writes.
            addOptionCB.IsChecked = Dashboards.Admin.PrinterUser.Options.Contains("a");
            changeOptionCB.IsChecked = Dashboards.Admin.PrinterUser.Options.Contains("c");
            printOptionCB.IsChecked = Dashboards.Admin.PrinterUser.Options.Contains("p");
            deleteOptionCB.IsChecked = Dashboards.Admin.PrinterUser.Options.Contains("d");
            addEditPrinterUserPanel.Visibility = Visibility.Visible;
        }
    }
}
