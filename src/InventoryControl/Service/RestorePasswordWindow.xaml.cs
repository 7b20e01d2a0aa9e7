/*
 * Asks the server to send a user's password by email. The login is prefilled from
 * Config.Current.Login. On submit, Users.RestorePassword is awaited, the address it returns is
 * shown and the window closes. Updater.Check runs when the window is constructed. Apart from
 * authButton_Click, every handler has an empty body.
 */
namespace InventoryControl.Service
{
    using InventoryControl.Server;
    using MahApps.Metro;
    using MahApps.Metro.Controls;
    using System;
    using System.CodeDom.Compiler;
    using System.Threading;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;
    using System.Windows.Markup;
    

    public partial class RestorePasswordWindow : MetroWindow, IComponentConnector
    {
        // Fields
        private bool AutoLogin;
        private bool isPressed;

        // Methods
        public RestorePasswordWindow(bool autoLogin = false)
        {
            this.InitializeComponent();
            Updater.Check();
            this.AutoLogin = autoLogin;
            this.usernameTB.Text = Config.Current.Login;
        }

        private async void authButton_Click(object sender, RoutedEventArgs e)
        {
            string username = this.usernameTB.Text.Trim();
            // Only the login is checked. A blank or whitespace-only login stops here without
            // contacting the server.
            if (username == string.Empty)
            {
                MessageWindows.Stop("Введите логин или пароль!", "");
            }
            else
            {
                this.statusTB.Text = "Проверка...";
                // The button stays disabled while the request is pending, so a second submit
                // cannot start. It is re-enabled only on failure, since success closes the window.
                this.authButton.IsEnabled = false;
                try
                {
                    // The default token can never be cancelled, so the window waits until the
                    // server call finishes or fails.
                    string email = await Users.RestorePassword(username, new CancellationToken());
                    MessageWindows.Information("Пароль отправлен на почту " + email + "!", "");
                    base.Close();
                }
                catch (Exception exc)
                {
                    MessageWindows.Stop("Ошибка: " + exc.Message, "");
                    // Clearing the status and re-enabling the button lets the user correct the
                    // login and try again.
                    this.statusTB.Text = "";
                    this.authButton.IsEnabled = true;
                }
            }
        }

        private void passwordTB_PasswordChanged(object sender, RoutedEventArgs e)
        {
        }

        private void passwordVisibleTB_TextChanged(object sender, TextChangedEventArgs e)
        {
        }

        private void HidePassword()
        {
        }

        private void Image_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        private void Image_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private async void MetroWindow_KeyDown(object sender, KeyEventArgs e)
        {
        }

        private void passwordTB_GotFocus(object sender, RoutedEventArgs e)
        {
        }

        private void showPasswordIcon_MouseLeave(object sender, MouseEventArgs e)
        {
        }

        private void showPasswordIcon_PreviewMouseDown(object sender, MouseButtonEventArgs e)
        {
        }

        private void showPasswordIcon_PreviewMouseUp(object sender, MouseButtonEventArgs e)
        {
        }

        private void ShowPassword()
        {
        }
    }
}
