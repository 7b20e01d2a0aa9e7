/*
 * Edits a proxy line of the form host:port:user:password. The line is loaded from and saved to
 * Data\proxy.txt beside the executable, parsed into an xNet HttpProxyClient and assigned to
 * Web.Proxy. A valid or empty entry runs Updater.Check and closes the window. A non-empty entry
 * that fails to parse shows an error and keeps the window open.
 */
namespace InventoryControl.Service
{
    using MahApps.Metro;
    using MahApps.Metro.Controls;
    using System;
    using System.CodeDom.Compiler;
    using System.IO;
    using System.Text;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;
    using System.Windows.Markup;
    using xNet;

    public partial class ProxySettingsWindow : MetroWindow, IComponentConnector
    {
        // Fields
        private bool AutoLogin;
        private bool isPressed;

        // Methods
        public ProxySettingsWindow(bool autoLogin = false)
        {
            this.InitializeComponent();
            try
            {
                // A missing or unreadable file is ignored, and the box keeps its XAML default.
                this.usernameTB.Text = File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory + @"Data\proxy.txt", Encoding.UTF8);
            }
            catch
            {
            }
        }

        private async void authButton_Click(object sender, RoutedEventArgs e)
        {
            string proxy = this.usernameTB.Text.Trim();
            try
            {
                // The text is written before it is validated, so an invalid entry is still saved
                // and reloaded next time.
                File.WriteAllText(AppDomain.CurrentDomain.BaseDirectory + @"Data\proxy.txt", proxy, Encoding.UTF8);
            }
            catch (Exception)
            {
                Web.Proxy = null;
            }
            try
            {
                string[] parts = proxy.Split(new char[] { ':' });
                // Four parts are read, in the order host, port, user, password, for example
                // h:8080:u:p, and any further parts are ignored. Fewer parts or a non-numeric port
                // throw and leave Web.Proxy null.
                Web.Proxy = new HttpProxyClient(parts[0].Trim(), Convert.ToInt32(parts[1].Trim()), parts[2].Trim(), parts[3].Trim());
            }
            catch (Exception)
            {
                Web.Proxy = null;
            }
            // An empty entry also fails parsing and clears the proxy, but it is accepted here, so
            // saving an empty box leaves no proxy set.
            if (proxy != string.Empty && Web.Proxy == null)
            {
                MessageWindows.Stop("Прокси указан неверно!", "");
            }
            else
            {
                Updater.Check();
                base.Close();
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
