/*
 * Lists the server's user accounts and lets the user delete them or add new ones. On load it
 * fetches users through Users.GetUsers and builds one row per account with CreateUI, skipping
 * root. A failed request or a malformed reply shows an error and closes the window. The add form
 * validates its fields and maps the role combo box index to a role code before calling
 * Users.CreateUser. A row is added or removed only after the server accepts the change, and one
 * shared wait panel covers each request.
 */
using MahApps.Metro.Controls;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Shapes;
using System.Windows.Input;
using System.Windows.Media;
using InventoryControl.Server;
using InventoryControl.SellerUserSettings;
using InventoryControl.Server.Files;

namespace InventoryControl.Tools
{
    public partial class UsersManagerWindow : MetroWindow
    {
        private Visual DeleteVisual;
        private Style IconGrayStyle;

        public UsersManagerWindow()
        {
            InitializeComponent();
            // FindResource throws if a key cannot be found, so both resources must be reachable
            // from this window.
            DeleteVisual = (Visual)this.FindResource("appbar_delete");
            IconGrayStyle = (Style)this.FindResource("controlIconsGrayStyle");
        }

        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            waitLabel.Text = "Загрузка пользователей";
            waitPanel.Visibility = Visibility.Visible;
            Response response = await Users.GetUsers(CancellationToken.None);
            waitPanel.Visibility = Visibility.Hidden;
            if (!response.IsSuccess)
            {
                MessageWindows.Stop("Ошибка: " + response.ErrorString, "");
                this.Close();
                return;
            }
            try
            {
                // A missing field makes its ToString call throw, which the catch below reports
                // before closing the window.
                foreach (var item in response.Message["users"])
                {
                    string username = item["username"].ToString();
                    // The root account is never listed, so it cannot be deleted from this window.
                    if (username == "root") continue;
                    CreateUI(username, item["password"].ToString(), item["role"].ToString(), item["bindings"].ToString());
                }
            }
            catch (Exception ex)
            {
                MessageWindows.Stop("Ошибка: " + ex.Message, "");
                this.Close();
                return;
            }
        }

        /// <summary>
        /// Builds one row: a delete icon docked right, then the username, then the role with any
        /// bindings. The delete handler captures the row's Border so the row can remove itself.
        /// </summary>
        private void CreateUI(string username, string password, string role, string bindings)
        {
            Border border = new Border();
            usersPanel.Children.Add(border);
            border.Padding = new Thickness(15, 10, 5, 10);
            border.BorderBrush = Brushes.Silver;
            border.BorderThickness = new Thickness(1);
            border.CornerRadius = new CornerRadius(1);
            border.Margin = new Thickness(0, 5, 0, 0);

            DockPanel dp = new DockPanel();
            border.Child = dp;

            Rectangle icon = new Rectangle();
            dp.Children.Add(icon);
            DockPanel.SetDock(icon, Dock.Right);
            icon.Margin = new Thickness(0, 0, 5, 0);
            icon.Style = IconGrayStyle;
            icon.Height = 16;
            icon.Width = 14;
            icon.VerticalAlignment = VerticalAlignment.Center;
            icon.Cursor = Cursors.Hand;
            // The row is removed only after the server confirms the deletion; on failure the row
            // stays and the error is shown.
            icon.MouseLeftButtonDown += async (s, e) =>
            {
                waitLabel.Text = "Удаление пользователя";
                waitPanel.Visibility = Visibility.Visible;
                Response response = await Users.DeleteUser(username, CancellationToken.None);
                if (response.IsSuccess)
                {
                    usersPanel.Children.Remove(border);
                }
                else
                {
                    MessageWindows.Stop("Ошибка: " + response.ErrorString, "");
                }
                waitPanel.Visibility = Visibility.Hidden;
            };
            icon.OpacityMask = new VisualBrush
            {
                Stretch = Stretch.Fill,
                Visual = DeleteVisual
            };

            TextBlock textBlock = new TextBlock();
            dp.Children.Add(textBlock);
            textBlock.Text = username;
            textBlock.FontSize = 14;
            textBlock.VerticalAlignment = VerticalAlignment.Center;
            // Clicking the username copies that user's password to the clipboard; any exception
            // from the clipboard call is swallowed.
            textBlock.MouseLeftButtonDown += (s, e) =>
            {
                try
                {
                    Clipboard.SetText(password);
                }
                catch { }
            };

            TextBlock roleTB = new TextBlock();
            dp.Children.Add(roleTB);
            roleTB.Margin = new Thickness(5, 0, 0, 0);
            // For example, role "packer" with bindings "a,b" shows "(Фасовщик) - a,b", while empty
            // bindings show only "(Фасовщик)".
            roleTB.Text = "(" + RoleCodeToText(role) + ")" + (bindings == string.Empty ? "" : " - " + bindings);
            roleTB.VerticalAlignment = VerticalAlignment.Center;
            roleTB.HorizontalAlignment = HorizontalAlignment.Left;
        }

        /// <summary>
        /// Role codes not listed here are shown unchanged.
        /// </summary>
        private string RoleCodeToText(string role)
        {
            switch (role)
            {
                case "operator": return "Оператор";
                case "packer": return "Фасовщик";
                case "ttn": return "ТТН";
                case "accountant": return "Бухгалтер";
                case "admin": return "Администратор";
                case "root": return "Владелец";
            }
            return role;
        }

        /// <summary>
        /// Indices 0, 3 and 4 map to operator, accountant and admin in completeAddButton_Click,
        /// roles that take no bindings. Packer and ttn need bindings, so the box stays enabled for
        /// them.
        /// </summary>
        private void roleCB_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            int roleIndex = roleCB.SelectedIndex;
            if (roleIndex == 0 || roleIndex == 3 || roleIndex == 4)
            {
                bindingsTB.IsEnabled = false;
            }
            else
            {
                bindingsTB.IsEnabled = true;
            }
        }

        private async void completeAddButton_Click(object sender, RoutedEventArgs e)
        {
            string username = usernameTB.Text.Trim();
            if (username == string.Empty)
            {
                MessageWindows.Stop("Введите имя пользователя!", "");
                return;
            }
            if (username.Contains(",") || username.Contains("|"))
            {
                MessageWindows.Stop("Имя пользователя содержит недопустимые символы!", "");
                return;
            }
            string password = passwordTB.Text.Trim();
            if (password == string.Empty)
            {
                MessageWindows.Stop("Введите пароль!", "");
                return;
            }
            if (roleCB.SelectedIndex == -1)
            {
                MessageWindows.Stop("Выберите роль!", "");
                return;
            }
            // Gives one binding per line, trimmed, with blank lines dropped; for example
            // "a\r\n\r\n b " gives ["a", "b"], because Trim also removes the trailing \r.
            List<string> bindings = bindingsTB.Text.Trim().Split(new string[] { "\n" }, StringSplitOptions.RemoveEmptyEntries).Select(s => s.Trim()).Where(s => s != "").ToList();
            if (roleCB.SelectedIndex == 1 || roleCB.SelectedIndex == 2)
            {
                if (bindings.Count == 0)
                {
                    MessageWindows.Stop("Добавьте привязки!", "");
                    return;
                }
            }
            else
            {
                // Bindings typed while a packer or ttn role was selected are dropped, so other
                // roles always send an empty bindings string.
                bindings.Clear();
            }
            string bindingsStr = string.Join(",", bindings);
            string role = null;
            // This index order must match the combo box items and the indices checked in
            // roleCB_SelectionChanged.
            switch (roleCB.SelectedIndex)
            {
                case 0: role = "operator"; break;
                case 1: role = "packer"; break;
                case 2: role = "ttn"; break;
                case 3: role = "accountant"; break;
                case 4: role = "admin"; break;
            }
            waitLabel.Text = "Добавление пользователя";
            waitPanel.Visibility = Visibility.Visible;
            Response response = await Users.CreateUser(username, password, role, bindingsStr, CancellationToken.None);
            if (response.IsSuccess)
            {
                // The new row is built from the values entered here, not from data returned by the
                // server.
                CreateUI(username, password, role, bindingsStr);
                addUSerPanel.Visibility = Visibility.Hidden;
            }
            else
            {
                // On failure the form stays open with its fields intact so the entry can be
                // corrected.
                MessageWindows.Stop("Добавить не удалось: " + response.ErrorString, "");
            }
            waitPanel.Visibility = Visibility.Hidden;
        }

        private void cancelAddButton_Click(object sender, RoutedEventArgs e)
        {
            addUSerPanel.Visibility = Visibility.Hidden;
        }

        private void addButton_Click(object sender, RoutedEventArgs e)
        {
            // Clears the previous entry, but the role selection keeps whatever was chosen last.
            usernameTB.Text = "";
            passwordTB.Text = "";
            bindingsTB.Text = "";
            addUSerPanel.Visibility = Visibility.Visible;
        }
    }
}
