/*
 * Lists the shops in Dashboards.Admin.Shops as rows built in code. Each row has delete and edit
 * icons and the shop name. A single form panel handles both adding and editing, and the button's
 * caption decides which. The edit icon stores SelectedShop and its name label for
 * completeAddButton_Click to use. Deleting takes two confirmations. Adds and deletes change the
 * local list and rows only after the server call succeeds. Edits change the shop in place and roll
 * back if the call fails.
 */
using InventoryControl.Entities;
using InventoryControl.Server;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;

namespace InventoryControl.Tools.Admin
{
    public partial class ShopsWindow
    {
        Visual DeleteVisual;
        Visual EditVisual;
        Style IconGrayStyle;
        /// <summary>
        /// Set by a row's edit icon. Used only when completeAddButton_Click runs in edit mode.
        /// </summary>
        Shop SelectedShop;
        /// <summary>
        /// The name label of the row being edited, updated after a successful save.
        /// </summary>
        TextBlock SelectedShopTitleLabel;

        public ShopsWindow()
        {
            InitializeComponent();
            DeleteVisual = (Visual)this.FindResource("appbar_delete");
            EditVisual = (Visual)this.FindResource("appbar_edit");
            IconGrayStyle = (Style)this.FindResource("controlIconsGrayStyle");
        }

        async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            if (Dashboards.Admin.Shops.Count != 0)
            {
                foreach (var shop in Dashboards.Admin.Shops)
                {
                    CreateUI(shop);
                }
            }
        }

        void CreateUI(Shop shop)
        {
            var border = new System.Windows.Controls.Border();
            usersPanel.Children.Add(border);
            border.Padding = new Thickness(15, 10, 5, 10);
            border.BorderBrush = Brushes.Silver;
            border.BorderThickness = new Thickness(1);
            border.CornerRadius = new CornerRadius(1);
            border.Margin = new Thickness(0, 5, 0, 0);

            var dockPanel = new DockPanel();
            border.Child = dockPanel;

            // In a DockPanel, children dock in the order they are added. The delete icon is added
            // first, so it sits at the far right, and the edit icon docks just to its left.
            var deleteRectangle = new Rectangle();
            dockPanel.Children.Add(deleteRectangle);
            deleteRectangle.SetValue(DockPanel.DockProperty, Dock.Right);
            deleteRectangle.Margin = new Thickness(0, 0, 5, 0);
            deleteRectangle.Style = IconGrayStyle;
            deleteRectangle.Height = 16;
            deleteRectangle.Width = 14;
            deleteRectangle.VerticalAlignment = System.Windows.VerticalAlignment.Center;
            deleteRectangle.Cursor = Cursors.Hand;
            // The handler captures this row's shop and border, so a delete removes exactly the
            // matching list entry and row.
            deleteRectangle.MouseLeftButtonDown += async (s, e) =>
            {
                if (MessageBox.Show("Все данные по этому магазину будут утеряны! Хотите продолжить?", "Предупреждение", MessageBoxButton.YesNo, MessageBoxImage.Warning) != MessageBoxResult.Yes)
                {
                    return;
                }
                if (MessageBox.Show("Подтвердите еще раз!", "Предупреждение", MessageBoxButton.YesNo, MessageBoxImage.Warning) != MessageBoxResult.Yes)
                {
                    return;
                }

                waitLabel.Text = "Удаление магазина";
                waitPanel.Visibility = Visibility.Visible;
                try
                {
                    await Shops.DeleteShop(shop.ID);
                    // The local list and the row are removed only after the server delete returns.
                    // If it throws, both stay.
                    Dashboards.Admin.Shops.Remove(shop);
                    usersPanel.Children.Remove(border);
                }
                catch (Exception ex)
                {
                    MessageWindows.Stop("Ошибка: " + ex.Message, "");
                }
                waitPanel.Visibility = Visibility.Hidden;
            };

            // The resource visual, used as an opacity mask, cuts the icon shape out of the
            // rectangle's fill.
            var deleteVisualBrush = new VisualBrush();
            deleteVisualBrush.Stretch = Stretch.Fill;
            deleteVisualBrush.Visual = DeleteVisual;
            deleteRectangle.OpacityMask = deleteVisualBrush;


            var editRectangle = new Rectangle();
            dockPanel.Children.Add(editRectangle);
            editRectangle.SetValue(DockPanel.DockProperty, Dock.Right);
            editRectangle.Margin = new Thickness(0, 0, 8, 0);
            editRectangle.Style = IconGrayStyle;
            editRectangle.Height = 16;
            editRectangle.Width = 14;
            editRectangle.VerticalAlignment = System.Windows.VerticalAlignment.Center;
            editRectangle.Cursor = Cursors.Hand;


            var editVisualBrush = new VisualBrush();
            editVisualBrush.Stretch = Stretch.Fill;
            editVisualBrush.Visual = EditVisual;
            editRectangle.OpacityMask = editVisualBrush;

            // Added last, so by DockPanel's default last-child fill the name takes the remaining
            // width.
            var usernameLabel = new System.Windows.Controls.TextBlock();
            dockPanel.Children.Add(usernameLabel);
            usernameLabel.Text = shop.Name;
            usernameLabel.FontSize = 14;
            usernameLabel.VerticalAlignment = System.Windows.VerticalAlignment.Center;

            // Fills the shared form and switches it to edit mode by setting the button caption
            // that completeAddButton_Click checks.
            editRectangle.MouseLeftButtonDown += async (s, e) =>
            {
                shopNameTB.Text = shop.Name;
                loginTB.Text = shop.SellerLogin;
                passwordTB.Text = shop.SellerPassword;
                completeAddButton.Content = "Сохранить";

                SelectedShop = shop;
                SelectedShopTitleLabel = usernameLabel;

                addEditPanel.Visibility = Visibility.Visible;
                return;
            };
        }

        async void completeAddButton_Click(object sender, RoutedEventArgs e)
        {
            // The form's mode is read from the button caption. Changing either caption in
            // addButton_Click or the edit handler breaks this check.
            var edit = completeAddButton.Content.ToString() == "Сохранить";

            var shopName = shopNameTB.Text.Trim();
            if (shopName == string.Empty)
            {
                MessageWindows.Stop("Введите название магазина!", "");
                return;
            }
            // The case-insensitive duplicate-name check runs only when adding. An edit can keep
            // its name or change to any other.
            if (!edit && Dashboards.Admin.Shops.Any(s => s.Name.ToLower() == shopName.ToLower()))
            {
                MessageWindows.Stop("Магазин с таким названием уже есть!", "");
                return;
            }
            
            var login = loginTB.Text.Trim();
            if (login == string.Empty)
            {
                MessageWindows.Stop("Введите логин реализатора!", "");
                return;
            }
            var password = passwordTB.Text.Trim();
            // The length is checked after trimming. Example: "  abc1234 " trims to 7 characters
            // and is rejected.
            if (password.Length < 8)
            {
                MessageWindows.Stop("Длина пароля не может быть меньше 8 символов!", "");
                return;
            }
            
            waitPanel.Visibility = Visibility.Visible;

            if (edit)
            {
                waitLabel.Text = "Сохранение магазина";
                // Snapshot of the fields that are about to be overwritten in place, restored if
                // the server call throws.
                var oldName = SelectedShop.Name;
                var oldLogin = SelectedShop.SellerLogin;
                var oldPassword = SelectedShop.SellerPassword;

                try
                {
                    SelectedShop.Name = shopName;
                    SelectedShop.SellerLogin = login;
                    SelectedShop.SellerPassword = password;
                    await Shops.EditShop(SelectedShop);
                    // Only after a successful save does the row's title change to the new name.
                    SelectedShopTitleLabel.Text = shopName;
                    addEditPanel.Visibility = Visibility.Hidden;
                }
                catch (Exception ex)
                {
                    MessageWindows.Stop("Сохранить не удалось: " + ex.Message, "");
                    SelectedShop.Name = oldName;
                    SelectedShop.SellerLogin = oldLogin;
                    SelectedShop.SellerPassword = oldPassword;
                }
            }
            else
            {
                waitLabel.Text = "Добавление магазина";

                var shop = new Shop();
                shop.Name = shopName;
                shop.SellerLogin = login;
                shop.SellerPassword = password;
                // A new shop starts with an empty discount list, so ShopDiscountsWindow can read
                // its Discounts right away.
                shop.Discounts = new List<Discount>();
                try
                {
                    await Shops.AddShop(shop);

                    // Added to the shared list and given a row only after the server accepts it. A
                    // failed add leaves both untouched.
                    Dashboards.Admin.Shops.Add(shop);
                    CreateUI(shop);
                    addEditPanel.Visibility = Visibility.Hidden;
                }
                catch (Exception ex)
                {
                    MessageWindows.Stop("Добавить не удалось: " + ex.Message, "");
                }
            }
            // Reached on every path, including after a caught error, so the wait panel never stays
            // visible.
            waitPanel.Visibility = Visibility.Hidden;
        }

        void cancelAddButton_Click(object sender, RoutedEventArgs e)
        {
            addEditPanel.Visibility = Visibility.Hidden;
        }

        void addButton_Click(object sender, RoutedEventArgs e)
        {
            // Sets the caption that puts completeAddButton_Click into add mode, then clears any
            // values left over from an earlier edit.
            completeAddButton.Content = "Добавить";
            addEditPanel.Visibility = Visibility.Visible;
            shopNameTB.Text = "";
            loginTB.Text = "";
            passwordTB.Text = "";
            shopNameTB.Focus();
        }

        void cancelsetCurrencyButton_Click(object sender, RoutedEventArgs e)
        {
        }

        void saveCurrencyButton_Click(object sender, RoutedEventArgs e)
        {
        }
    }
}
