/*
 * Loads the shared online configuration when the window opens, shows its color list one entry per
 * line in a text box, and on save sends the edited list back to the server and closes the window.
 * The load handler sets a flag that the save handler checks, so saving is refused until a load has
 * succeeded, and a failed save puts the previous list back into the shared config object. A wait
 * panel covers each server call. The window also handles an add/edit panel for shops: input is
 * validated, then the selected shop is updated in place with rollback on failure, or a new shop is
 * created and appended to the shared admin shop list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media;
using MahApps.Metro.Controls;
using MahApps.Metro.Controls.Dialogs;
using InventoryControl.Entities;
using InventoryControl.Server;
using System.Windows.Threading;
using InventoryControl.Service;

namespace InventoryControl.Tools.Admin
{
    /// <summary>
    /// Interaction logic for ColorsListEditorWindow.xaml
    /// </summary>
    public partial class ColorsListEditorWindow : MetroWindow
    {
        public ColorsListEditorWindow()
        {
            InitializeComponent();
        }

        private Visual DeleteVisual;
        private Visual EditVisual;
        private Style IconGrayStyle;
        /// <summary>
        /// Set only after the config is fetched and the text box filled; saveButton_Click refuses
        /// to run while it is false, so a failed load never leads to saving a list built from an
        /// unfilled text box.
        /// </summary>
        private bool configLoaded;

        private async void MetroWindow_Loaded( object sender, RoutedEventArgs e )
        {
            waitLabel.Text = "Загрузка данных";
            waitPanel.Visibility = System.Windows.Visibility.Visible;
            try
            {
                // Replaces the shared ConfigOnline.Current object, which saveButton_Click later
                // edits and sends back.
                Service.ConfigOnline.Current = await Config.GetConfig();
                // One color per line; saving splits on '\n' and trims, which also strips the '\r'
                // that Environment.NewLine leaves on Windows.
                colorsTB.Text = String.Join( Environment.NewLine, Service.ConfigOnline.Current.Colors);
                configLoaded = true;
            }
            catch ( Exception ex )
            {
                MessageWindows.Stop( "Ошибка при получении настроек: " + ex.Message );
            }
            // Reached on both success and failure, so the wait panel never stays up after loading.
            waitPanel.Visibility = System.Windows.Visibility.Hidden;
        }

        private Entities.Shop SelectedShop;
        private TextBlock SelectedShopTitleLabel;


        void CreateUI( Entities.Shop shop )
        {
        }

        private async void completeAddButton_Click( object sender, RoutedEventArgs e )
        {
            // The mode is read from the button caption: addButton_Click sets "Добавить", so only a
            // caption set to "Сохранить" elsewhere selects edit mode.
            bool isEdit = completeAddButton.Content.ToString() == "Сохранить";

            string shopName = shopNameTB.Text.Trim();
            if ( shopName == String.Empty )
            {
                MessageWindows.Stop( "Введите название магазина!" );
                return;
            }
            // Case-insensitive duplicate check, only when adding: "Shop A" is rejected if "shop a"
            // exists.
            if ( !isEdit && Dashboards.Admin.Shops.Any( s => s.Name.ToLower() == shopName.ToLower() ) )
            {
                MessageWindows.Stop( "Магазин с таким названием уже есть!" );
                return;
            }

            string seller_login = loginTB.Text.Trim();
            if ( seller_login == String.Empty )
            {
                MessageWindows.Stop( "Введите логин реализатора!" );
                return;
            }

            string seller_password = passwordTB.Text.Trim();
            // The length is checked after trimming, so a password padded with spaces around 7
            // characters is rejected.
            if ( seller_password.Length < 8 )
            {
                MessageWindows.Stop( "Длина пароля не может быть меньше 8 символов!" );
                return;
            }

            waitPanel.Visibility = Visibility.Visible;

            if ( isEdit )
            {
                waitLabel.Text = "Сохранение магазина";
                // The shop is changed before the server call, so these values are kept for the
                // catch block to restore if EditShop throws.
                var oldName = SelectedShop.Name;
                var oldLogin = SelectedShop.SellerLogin;
                var oldPassword = SelectedShop.SellerPassword;
                try
                {
                    SelectedShop.Name = shopName;
                    SelectedShop.SellerLogin = seller_login;
                    SelectedShop.SellerPassword = seller_password;
                    await Shops.EditShop( SelectedShop );
                    SelectedShopTitleLabel.Text = shopName;
                    addEditPanel.Visibility = System.Windows.Visibility.Hidden;
                }
                catch ( Exception ex )
                {
                    MessageWindows.Stop( "Сохранить не удалось: " + ex.Message );
                    SelectedShop.Name = oldName;
                    SelectedShop.SellerLogin = oldLogin;
                    SelectedShop.SellerPassword = oldPassword;
                }
            }
            else
            {
                waitLabel.Text = "Добавление магазина";
                Shop shop = new Shop();
                shop.Name = shopName;
                shop.SellerLogin = seller_login;
                shop.SellerPassword = seller_password;
                shop.Discounts = new List<Discount>();
                try
                {
                    await Shops.AddShop( shop );
                    // Appended only after AddShop succeeds, so a failed add leaves the shared
                    // list, and later duplicate checks, unchanged.
                    Dashboards.Admin.Shops.Add( shop );
                    CreateUI( shop );
                    addEditPanel.Visibility = System.Windows.Visibility.Hidden;
                }
                catch ( Exception ex )
                {
                    MessageWindows.Stop( "Добавить не удалось: " + ex.Message );
                }
            }
            // Hidden for both modes and on failure; the add/edit panel stays open after a failure
            // so the input can be retried.
            waitPanel.Visibility = Visibility.Hidden;
        }

        private void cancelAddButton_Click( object sender, RoutedEventArgs e )
        {
            addEditPanel.Visibility = System.Windows.Visibility.Hidden;
        }

        private void addButton_Click( object sender, RoutedEventArgs e )
        {
            completeAddButton.Content = "Добавить";
            addEditPanel.Visibility = System.Windows.Visibility.Visible;
            shopNameTB.Text = "";
            loginTB.Text = "";
            passwordTB.Text = "";
            shopNameTB.Focus();
        }

        

        private async void saveButton_Click( object sender, RoutedEventArgs e )
        {
            if ( !configLoaded )
            {
                MessageWindows.Stop( "Настройки не загружены!" );
                return;
            }
            // Example: "Red\r\n\r\n Blue " trims to "Red\r\n\r\n Blue", splits into "Red\r", "\r",
            // " Blue", trims to "Red", "", "Blue" and keeps Red and Blue. Empty text gives an
            // empty list, which clears the colors.
            List<string> list = colorsTB.Text.Trim().Split( '\n' ).Select( s => s.Trim() ).Where( s => s != "" ).ToList();
            // Copied before the shared list is replaced, so the catch block can restore it.
            List<string> oldList = Service.ConfigOnline.Current.Colors.ToList();
            Service.ConfigOnline.Current.Colors = list;
            waitPanel.Visibility = System.Windows.Visibility.Visible;
            waitLabel.Text = "Сохранение данных...";
            try
            {
                await Config.SetConfig( Service.ConfigOnline.Current );
                // Closes only on success; on failure the window stays open with the edited text
                // intact.
                Close();
            }
            catch ( Exception ex )
            {
                Service.ConfigOnline.Current.Colors = oldList;
                MessageWindows.Stop( "Сохранить не удалось: " + ex.Message );
                waitPanel.Visibility = System.Windows.Visibility.Hidden;
            }
        }

    }
}
