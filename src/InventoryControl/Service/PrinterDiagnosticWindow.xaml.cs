/*
 * Provides a printer test window. The user types product fields and clicks one of three label
 * images, and a label with a generated barcode is sent to BarCodePrinter in that size. Label
 * margins are kept in Config.Current. The constructor loads them into four numeric inputs, and
 * SaveConfig writes them back and saves them before every print and when the window closes. A
 * driver link, captioned from the server on load, downloads an installer on a separate task
 * through Download. Download reports progress by pushing label updates onto the UI thread, and the
 * link handler then starts the installer.
 */
namespace InventoryControl.Service
{
    using InventoryControl;
    using InventoryControl.Entities;
    using InventoryControl.Printer;
    using MahApps.Metro;
    using MahApps.Metro.Controls;
    using System;
    using System.CodeDom.Compiler;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.IO;
    using System.Net;
    using System.Threading;
    using System.Threading.Tasks;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;
    using System.Windows.Markup;
    using System.Windows.Threading;

    public partial class PrinterDiagnosticWindow : MetroWindow, IComponentConnector
    {
        // Fields
        private bool AutoLogin;
        private bool isPressed;

        // Methods
        public PrinterDiagnosticWindow(bool autoLogin = false)
        {
            this.InitializeComponent();
            // Loads the stored margins into the inputs. SaveConfig does the reverse mapping, so
            // the two must stay in step when a margin is added.
            this.labelLeftMarginTB.Value = Config.Current.LabelLeftMargin;
            this.labelRightMarginTB.Value = Config.Current.LabelRightMargin;
            this.labelTopMarginTB.Value = Config.Current.LabelTopMargin;
            this.labelBottomMarginTB.Value = Config.Current.LabelBottomMargin;
        }

        private async void authButton_Click(object sender, RoutedEventArgs e)
        {
        }

        /// <summary>
        /// Prints a big label. The small and middle handlers repeat these steps with only the
        /// LabelSize changed. SaveConfig runs first, so margins edited in the window are stored
        /// before printing even if the print then fails.
        /// </summary>
        private async void bigBarCodeImage_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            this.SaveConfig();
            this.printProccessPanel.Visibility = Visibility.Visible;
            Product product = this.GetProduct();
            string title = product.Title;
            string color = product.Color.Trim();
            // The spaces around model and size are fixed text. Trim only drops the trailing space
            // left when size is empty, so model A1 with an empty size gives "Мод. A1   рр.".
            string info = ("Мод. " + product.Model + "   рр. " + product.Size).Trim();
            try
            {
                await BarCodePrinter.Print(title, color, info, product.BarCode, LabelSize.Big);
                // 0x7d0 is 2000 ms. After a successful print the progress panel stays visible for
                // two more seconds. When Print throws, this delay is skipped.
                await Task.Delay(0x7d0);
            }
            catch (Exception exc)
            {
                MessageWindows.Stop("Ошибка при печати: " + exc.Message, "");
            }
            // Reached after either the success path or the error message, so the panel is hidden
            // in both cases.
            this.printProccessPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Builds a product from the trimmed text boxes. BarcodeGenerator.Generate is called on
        /// every invocation, so each print requests its own barcode instead of taking one typed by
        /// the user.
        /// </summary>
        private Product GetProduct()
        {
            return new Product { 
                Title = this.productNameTB.Text.Trim(),
                Color = this.productColorTB.Text.Trim(),
                Model = this.productModelTB.Text.Trim(),
                Size = this.productSizeTB.Text.Trim(),
                BarCode = BarcodeGenerator.Generate()
            };
        }

        /// <summary>
        /// Downloads the driver installer next to the executable and starts it. The link is
        /// disabled and shows a 0% caption while Download updates the percentage. Its previous
        /// caption is saved here and restored at the end.
        /// </summary>
        private async void loadDriverPrinterLabel_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            string previous = this.loadDriverPrinterLabel.Text;
            this.loadDriverPrinterLabel.IsEnabled = false;
            this.loadDriverPrinterLabel.Text = "Подождите, установка начнется после скачивания - 0%";
            try
            {
                // Trimming any trailing backslash before appending one keeps a single separator in
                // the path. Download signals failure by returning null, not by throwing.
                string file = await this.Download("https://vendor.example/downloads/zd86222850-certified.exe", AppDomain.CurrentDomain.BaseDirectory.TrimEnd(new char[] { '\\' }) + @"\printer_driver.exe");
                Process.Start(file);
            }
            catch
            {
            }
            // Any exception above, including one from Process.Start, is discarded by the empty
            // catch, so the link is re-enabled and its caption restored in every case.
            this.loadDriverPrinterLabel.IsEnabled = true;
            this.loadDriverPrinterLabel.Text = previous;
        }

        private void MetroWindow_Closing(object sender, CancelEventArgs e)
        {
            // Saving on close keeps margin edits even when nothing was printed.
            this.SaveConfig();
        }

        private async void MetroWindow_KeyDown(object sender, KeyEventArgs e)
        {
        }

        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                // Asks the server for the driver link caption. Any failure falls back to the fixed
                // caption below. The default CancellationToken can never be cancelled, so the call
                // runs until it ends by itself.
                this.loadDriverPrinterLabel.Text = await InventoryControl.Server.Utils.GetDriverDownloadTitle(new CancellationToken());
            }
            catch
            {
                this.loadDriverPrinterLabel.Text = "Установить драйвер";
            }
        }

        private void passwordTB_PasswordChanged(object sender, RoutedEventArgs e)
        {
        }

        private void passwordVisibleTB_TextChanged(object sender, TextChangedEventArgs e)
        {
        }

        private async void smallBarCodeImage_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            this.SaveConfig();
            this.printProccessPanel.Visibility = Visibility.Visible;
            Product product = this.GetProduct();
            string title = product.Title;
            string color = product.Color.Trim();
            string info = ("Мод. " + product.Model + "   рр. " + product.Size).Trim();
            try
            {
                await BarCodePrinter.Print(title, color, info, product.BarCode, LabelSize.Small);
                await Task.Delay(0x7d0);
            }
            catch (Exception exc)
            {
                MessageWindows.Stop("Ошибка при печати: " + exc.Message, "");
            }
            this.printProccessPanel.Visibility = Visibility.Collapsed;
        }

        private void forgotPasswordTB_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // ShowDialog blocks this handler until the restore window closes.
            new RestorePasswordWindow(false).ShowDialog();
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

        private async void middleBarCodeImage_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            this.SaveConfig();
            this.printProccessPanel.Visibility = Visibility.Visible;
            Product product = this.GetProduct();
            string title = product.Title;
            string color = product.Color.Trim();
            string info = ("Мод. " + product.Model + "   рр. " + product.Size).Trim();
            try
            {
                await BarCodePrinter.Print(title, color, info, product.BarCode, LabelSize.Middle);
                await Task.Delay(0x7d0);
            }
            catch (Exception exc)
            {
                MessageWindows.Stop("Ошибка при печати: " + exc.Message, "");
            }
            this.printProccessPanel.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Runs the blocking HttpWebRequest download inside Task.Factory.StartNew and streams the
        /// body to path. It returns path only when the file on disk matches the response's
        /// Content-Length. Otherwise, or on any exception, it returns null.
        /// </summary>
        private async Task<string> Download(string fileUrl, string path)
        {
            return await Task.Factory.StartNew<string>(() =>
            {
                Stream responseStream = null;
                long fileSize;
                Stream localStream = null;
                try
                {
                    HttpWebRequest request = (HttpWebRequest) WebRequest.Create(fileUrl);
                    // 0x3a98 is 15000 ms, applied both to obtaining the response and to each read
                    // or write on the stream.
                    request.ReadWriteTimeout = 0x3a98;
                    request.Timeout = 0x3a98;
                    HttpWebResponse response = (HttpWebResponse) request.GetResponse();
                    fileSize = response.ContentLength;
                    responseStream = response.GetResponseStream();
                    // FileMode.Create overwrites an installer left by an earlier download.
                    localStream = new FileStream(path, FileMode.Create, FileAccess.Write, FileShare.None);
                    int byteSize = 0;
                    // Copies the body in 0x800-byte chunks, which is 2048 bytes.
                    byte[] downBuffer = new byte[0x800];
                    long previous = 0L;
                    int count = 0;
                    while ((byteSize = responseStream.Read(downBuffer, 0, downBuffer.Length)) > 0)
                    {
                        localStream.Write(downBuffer, 0, byteSize);
                        // count holds the number of consecutive chunks after which the file length
                        // did not change. Ten in a row end the loop, and each of the first nine is
                        // followed by a 500 ms pause.
                        if (localStream.Length == previous)
                        {
                            count++;
                            if (count == 10)
                            {
                                break;
                            }
                            Thread.Sleep(500);
                        }
                        else
                        {
                            count = 0;
                        }
                        // This code runs off the UI thread, so the label update goes through the
                        // window's Dispatcher. Invoke waits until the update has run at Background
                        // priority.
                        base.Dispatcher.Invoke(DispatcherPriority.Background, new Action(delegate {
                            this.loadDriverPrinterLabel.Text = "Подождите, установка начнется после скачивания - " + Utils.GetPercent((int) fileSize, (int) localStream.Length).ToString() + "%";
                        }));
                        previous = localStream.Length;
                        // Stops as soon as the advertised length has been written, without waiting
                        // for the server to end the stream.
                        if (localStream.Length == fileSize)
                        {
                            break;
                        }
                    }
                    responseStream.Close();
                    localStream.Close();
                    // Compares against the file on disk. For example, a Content-Length of 1000
                    // with only 800 bytes received returns null, so a short file is never reported
                    // as the installer.
                    if (fileSize != new FileInfo(path).Length)
                    {
                        return null;
                    }
                    return path;
                }
                catch (Exception)
                {
                    // Either stream may still be null if the failure came before it was opened.
                    // The inner catch absorbs any error from closing them.
                    try
                    {
                        responseStream.Close();
                        localStream.Close();
                    }
                    catch
                    {
                    }
                    return null;
                }
            });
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

        private void SaveConfig()
        {
            // A null value, as from a cleared box, keeps the stored margin through
            // GetValueOrDefault. The int cast drops any fraction, so 2.7 becomes 2. Save runs on
            // every call, including each print.
            Config.Current.LabelLeftMargin = (int) this.labelLeftMarginTB.Value.GetValueOrDefault(Config.Current.LabelLeftMargin);
            Config.Current.LabelTopMargin = (int) this.labelTopMarginTB.Value.GetValueOrDefault(Config.Current.LabelTopMargin);
            Config.Current.LabelRightMargin = (int) this.labelRightMarginTB.Value.GetValueOrDefault(Config.Current.LabelRightMargin);
            Config.Current.LabelBottomMargin = (int) this.labelBottomMarginTB.Value.GetValueOrDefault(Config.Current.LabelBottomMargin);
            Config.Current.Save();
        }
    }
}
