/*
 * Hosts the seller workspace, a window whose side buttons and top icons each swap one page control
 * into dashboardPanel, highlight their own border and retitle the window. Each click-driven switch
 * first asks Seller.AcceptClosePage. It then clears the Escape/Enter actions and the close guard,
 * so the new page starts without the old page's hooks. Through DisposeTabs it also stops the live
 * updates of the last SkladSellerUserControl. Pages plug into window keys by setting OnEscapePress
 * and OnEnterPress, which MetroWindow_KeyUp invokes. A background task closes the window once
 * Server.Request.LastRequestTime is at least 240 minutes old.
 */
using InventoryControl.Loggings;
using InventoryControl.ServiceReference;
using InventoryControl.Swings;
using InventoryControl.Tools;
using InventoryControl.Tools.Admin;
using InventoryControl.Tools.Seller;
using MahApps.Metro.Controls;
using MahApps.Metro.Controls.Dialogs;
using System;
using System.Diagnostics;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using Media = System.Windows.Media;

namespace InventoryControl.Dashboards
{
    /// <summary>
    /// Interaction logic for SellerDashboardWindow.xaml
    /// </summary>
    public partial class SellerDashboardWindow : MetroWindow
    {
        public SellerDashboardWindow()
        {
            InitializeComponent();
            // This is a provisional title; SetTitle replaces it when the Loaded handler activates
            // the first page.
            this.Title = CurrentUser.Username + " - " + CurrentUser.Role;
            exitIcon.Cursor = Cursors.Hand;
            // Both static references point to this instance so other code can reach the open
            // dashboard; a second window would overwrite them.
            Current = this;
            Seller.DashboardWindow = this;

            // The check runs on a thread-pool thread once a minute. Close has to go through
            // Dispatcher.Invoke because the window belongs to the UI thread.
            Task.Run(() =>
            {
                while (true)
                {
                    // Any exception thrown by the check is ignored, and the loop waits for the
                    // next minute.
                    try
                    {
                        // 240 minutes is four hours. For example, a last request at 08:00 makes
                        // this true on the first tick at or after 12:00.
                        if ((DateTime.Now - Server.Request.LastRequestTime).TotalMinutes >= 240)
                        {
                            Dispatcher.Invoke(() =>
                            {
                                Close();
                            });
                            // Polling stops after closing, so Close is not invoked again.
                            break;
                        }
                    }
                    catch { }
                    // Blocks the pool thread, not the UI thread, for 60 000 ms between checks.
                    Task.Delay(60 * 1000).Wait();
                }
            });
        }

        /// <summary>
        /// There is one page control per tab, and each is recreated on every visit. Only the sklad
        /// field is read again later, by DisposeTabs.
        /// </summary>
        private SkladSellerUserControl skladSellerUserControl;
        private TillSellerUserControl tillSellerUserControl;
        private ReturnsSellerUserControl returnsSellerUserControl;
        private DecomissionsSellerUserControl decomissionsSellerUserControl;
        private PrihodSellerUserControl prihodSellerUserControl;
        private InventarizationSellerUserControl inventarizationSellerUserControl;
        private ReportUserControl reportUserControl;

        private SellerDashboardTabs CurrentTab;
        public static SellerDashboardWindow Current;

        /// <summary>
        /// This border colour marks the selected side button; the report and inventarization top
        /// icons use TopIconSelectColor instead.
        /// </summary>
        private Media.Brush ButtonSelectColor = new SolidColorBrush(Media.Color.FromRgb(240, 209, 15));
        private Media.Brush TopIconSelectColor = Media.Brushes.Gray;

        /// <summary>
        /// The current page supplies this Escape action, and MetroWindow_KeyUp runs it; null means
        /// Escape does nothing.
        /// </summary>
        Action OnEscapePress;
        public void SetOnEscapePressHandler(Action action)
        {
            OnEscapePress = action;
        }

        Action OnEnterPress;
        public void SetOnEnterPressHandler(Action action)
        {
            OnEnterPress = action;
        }

        /// <summary>
        /// Clears Enter as well as Escape, so the tab-switch handlers drop both page actions with
        /// this one call.
        /// </summary>
        public void UnsetOnEscapePressHandler()
        {
            OnEscapePress = null;
            OnEnterPress = null;
        }

        public void UnsetOnEnterPressHandler()
        {
            OnEnterPress = null;
        }

        private void archiveButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private void redirectionButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private async void completeTaskButton_Click(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Opens on the SkladSellerUserControl page. Unlike the click handlers, this path does not
        /// consult Seller.AcceptClosePage, because no page is open yet.
        /// </summary>
        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            BarcodeHandler.Init(this);
            ActivateSklad();
        }

        private void addPayButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private void balancesButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private void tillButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private void clientMoneyBacksButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private void rackButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private void currentProcurementButton_Click(object sender, RoutedEventArgs e)
        {

        }

        private void SvgViewbox_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A page's close guard can veto quitting the application as well as switching tabs.
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            // Kill ends the process at once, so no Closing or Closed handlers run and nothing
            // pending in this window completes.
            Process.GetCurrentProcess().Kill();
        }

        private void MetroWindow_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Clicks that start on a Rectangle, StackPanel or TextBlock never drag. Any other left
            // click on the window moves it.
            if (!(e.OriginalSource is Rectangle) && !(e.OriginalSource is StackPanel) && !(e.OriginalSource is TextBlock))
            {
                if (e.ChangedButton == MouseButton.Left)
                {
                    try
                    {
                        // DragMove throws InvalidOperationException if the left button is no
                        // longer down; the empty catch swallows it.
                        this.DragMove();
                    }
                    catch { }
                }
            }
        }

        /// <summary>
        /// Only drops the reference. The control stays in dashboardPanel until the next tab switch
        /// clears the panel.
        /// </summary>
        public void DisposeTill()
        {
            tillSellerUserControl = null;
        }

        /// <summary>
        /// Afterwards DisposeTabs hits a null reference, which its catch swallows, so no live
        /// updates are stopped.
        /// </summary>
        public void DisposeSklad()
        {
            skladSellerUserControl = null;
        }

        /// <summary>
        /// This is public, so other code can jump to the sklad page and optionally pass a barcode
        /// to Init. It does not check the close guard or clear the key actions itself.
        /// </summary>
        public async void ActivateSklad(string barcode = null)
        {
            // DisposeTabs must run before the field is reassigned, so that StopRealTimeUpdating
            // reaches the previous sklad control and not the new one.
            DisposeTabs();
            dashboardPanel.Children.Clear();
            skladSellerUserControl = new SkladSellerUserControl();
            dashboardPanel.Children.Add(skladSellerUserControl);
            CurrentTab = SellerDashboardTabs.Sklad;
            ResetAllButtonsSelectEffects();
            skladButtonBorder.BorderBrush = ButtonSelectColor;
            SetTitle("склад");
            // Init is awaited only after the control is placed and highlighted, so the switch
            // shows before Init completes. Because the method is async void, an exception from
            // Init surfaces on the dispatcher.
            await skladSellerUserControl.Init(false, barcode);
        }

        private async void skladButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            // The previous page's key actions and close guard are dropped only after that page
            // agreed to close.
            UnsetOnEscapePressHandler();
            Seller.SetAcceptClosePageHandler(null);

            ActivateSklad();
        }

        private void shopIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }
        
        private void saleIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            new ShopDiscountsWindow().ShowDialog();
        }

        private async void kassaButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            UnsetOnEscapePressHandler();
            Seller.SetAcceptClosePageHandler(null);

            dashboardPanel.Children.Clear();
            tillSellerUserControl = new TillSellerUserControl();
            dashboardPanel.Children.Add(tillSellerUserControl);
            CurrentTab = SellerDashboardTabs.Kassa;
            ResetAllButtonsSelectEffects();
            // Running after the new page is created still reaches the last sklad control, because
            // only the till field was replaced.
            DisposeTabs();
            kassaButtonBorder.BorderBrush = ButtonSelectColor;
            SetTitle("касса");
            await tillSellerUserControl.Init();
        }

        private async void spisanieButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            UnsetOnEscapePressHandler();
            Seller.SetAcceptClosePageHandler(null);

            dashboardPanel.Children.Clear();
            decomissionsSellerUserControl = new DecomissionsSellerUserControl();
            dashboardPanel.Children.Add(decomissionsSellerUserControl);
            CurrentTab = SellerDashboardTabs.Decomissions;
            ResetAllButtonsSelectEffects();
            DisposeTabs();
            spisanieButtonBorder.BorderBrush = ButtonSelectColor;
            SetTitle("списания");
            await decomissionsSellerUserControl.Init(false);
        }

        private async void vozvratButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            UnsetOnEscapePressHandler();
            Seller.SetAcceptClosePageHandler(null);

            dashboardPanel.Children.Clear();
            returnsSellerUserControl = new ReturnsSellerUserControl();
            dashboardPanel.Children.Add(returnsSellerUserControl);
            CurrentTab = SellerDashboardTabs.Returns;
            ResetAllButtonsSelectEffects();
            DisposeTabs();
            vozvratButtonBorder.BorderBrush = ButtonSelectColor;
            SetTitle("возвраты");
            await returnsSellerUserControl.Init(false);
        }

        private async void prihodButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            UnsetOnEscapePressHandler();
            Seller.SetAcceptClosePageHandler(null);

            dashboardPanel.Children.Clear();
            prihodSellerUserControl = new PrihodSellerUserControl();
            dashboardPanel.Children.Add(prihodSellerUserControl);
            CurrentTab = SellerDashboardTabs.Prihod;
            ResetAllButtonsSelectEffects();
            DisposeTabs();
            prihodButtonBorder.BorderBrush = ButtonSelectColor;
            SetTitle("приходы");
            await prihodSellerUserControl.Init(false);
        }

        /// <summary>
        /// Paints all seven tab borders white; each caller then recolours the one it selects.
        /// </summary>
        private void ResetAllButtonsSelectEffects()
        {
            skladButtonBorder.BorderBrush = Media.Brushes.White;
            prihodButtonBorder.BorderBrush = Media.Brushes.White;
            vozvratButtonBorder.BorderBrush = Media.Brushes.White;
            spisanieButtonBorder.BorderBrush = Media.Brushes.White;
            kassaButtonBorder.BorderBrush = Media.Brushes.White;
            reportIconBorder.BorderBrush = Media.Brushes.White;
            inventarizaciyaIconBorder.BorderBrush = Media.Brushes.White;
        }

        private void DisposeTabs()
        {
            // Throws NullReferenceException when no sklad control exists yet (first activation, or
            // after DisposeSklad), and the catch turns that into a no-op. Every later switch calls
            // StopRealTimeUpdating on the same instance again until the field changes.
            try
            {
                skladSellerUserControl.StopRealTimeUpdating();
            }
            catch { }
        }

        private async void reportIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            UnsetOnEscapePressHandler();
            Seller.SetAcceptClosePageHandler(null);

            dashboardPanel.Children.Clear();
            reportUserControl = new ReportUserControl();
            dashboardPanel.Children.Add(reportUserControl);
            CurrentTab = SellerDashboardTabs.Report;
            ResetAllButtonsSelectEffects();
            DisposeTabs();
            // Top icons are marked with gray rather than the yellow used for side buttons.
            reportIconBorder.BorderBrush = TopIconSelectColor;
            SetTitle("отчет");
            await reportUserControl.Init(false);
        }

        private async void inventarizaciyaIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!Seller.AcceptClosePage())
            {
                return;
            }

            UnsetOnEscapePressHandler();
            Seller.SetAcceptClosePageHandler(null);

            dashboardPanel.Children.Clear();
            inventarizationSellerUserControl = new InventarizationSellerUserControl();
            dashboardPanel.Children.Add(inventarizationSellerUserControl);
            CurrentTab = SellerDashboardTabs.Inventarization;
            ResetAllButtonsSelectEffects();
            DisposeTabs();
            inventarizaciyaIconBorder.BorderBrush = TopIconSelectColor;
            SetTitle("инвентаризация");
            await inventarizationSellerUserControl.Init(false);
        }

        /// <summary>
        /// Writes both the window Title and the titleTB text block, each prefixed with the
        /// application name.
        /// </summary>
        private void SetTitle(string text)
        {
            Title = "InventoryControl - " + text;
            titleTB.Text = "InventoryControl - " + text;
        }

        private void MetroWindow_KeyUp(object sender, KeyEventArgs e)
        {
            // Calling a null OnEscapePress throws NullReferenceException, which the catch turns
            // into a no-op. Exceptions thrown by the page action itself are swallowed too.
            if (e.Key == Key.Escape)
            {
                try
                {
                    OnEscapePress();
                }
                catch { }
            }
            else if (e.Key == Key.Return)
            {
                // Return is ignored while BarcodeHandler.EnterFromScanner is true, so a Return
                // flagged that way does not run the page's Enter action.
                if (BarcodeHandler.EnterFromScanner)
                {
                    return;
                }

                try
                {
                    OnEnterPress();
                }
                catch { }
            }
            // Releasing any key, not only a modifier, clears both flags. For example, holding
            // Shift and releasing A sets ShiftKeyPressed to false while Shift is still down.
            General.ShiftKeyPressed = false;
            General.CtrlKeyPressed = false;
        }

        private void MetroWindow_KeyDown(object sender, KeyEventArgs e)
        {
            // Sets the shared modifier flags on press; MetroWindow_KeyUp clears them again.
            if (e.Key is Key.LeftShift || e.Key is Key.RightShift)
            {
                General.ShiftKeyPressed = true;
            }
            if (e.Key is Key.LeftCtrl || e.Key is Key.RightCtrl)
            {
                General.CtrlKeyPressed = true;
            }
        }

        private void restoreButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Normal becomes Maximized, and Maximized or Minimized becomes Normal.
            WindowState = WindowState is WindowState.Normal ? WindowState.Maximized : WindowState.Normal;
        }
    }
}
