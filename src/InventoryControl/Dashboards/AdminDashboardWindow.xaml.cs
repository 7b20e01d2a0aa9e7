/*
 * Hosts the administrator dashboard: one window that swaps a single user control into
 * dashboardPanel per tab, highlights the matching button and sets the window title. Each tab
 * handler clears the Escape handler, puts a fresh control into the panel, records CurrentTab,
 * resets every highlight and asks the control to load its data, mostly through RefreshShopsList. A
 * background task closes the window once 240 minutes pass without a server request. The "printer"
 * role gets only the warehouse tab, and letters in CurrentUser.Options decide which of its action
 * icons appear. The key handlers keep the shared Shift/Ctrl flags in General current.
 */
using InventoryControl.Entities;
using InventoryControl.Service;
using InventoryControl.Tools.Admin;
using InventoryControl.Tools.Seller;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;

namespace InventoryControl.Dashboards
{
	/// <summary>
	/// Identifies which tab is shown; ActivateSklad and the tab click handlers write the chosen
	/// value into CurrentTab.
	/// </summary>
	public enum AdminDashboardTabs
	{
		None,
		Sklad,
		Kassa,
		Returns,
		Decomissions,
		Prihod,
		Shops,
		ShopSales,
		Inventarizations
	}

	/// <summary>
	/// Логика взаимодействия для AdminDashboardWindow.xaml
	/// </summary>
	public partial class AdminDashboardWindow
	{
		/// <summary>
		/// Each control field holds the instance last placed in dashboardPanel for its tab. Every
		/// activation creates a new instance, so a tab's state is not kept between visits.
		/// </summary>
		SkladAdministratorUserControl skladAdministratorUserControl;
		TillAdministratorUserControl tillAdministratorUserControl;
		ShopsUserControl shopsUserControl;
		ShopDiscountsUserControlV2 shopDiscountsUserControl;
		InventarizationsUserControl inventarizationsUserControl;
		ReturnsAdministratorUserControl returnsAdministratorUserControl;
		DecomissionsAdministratorUserControl decomissionsAdministratorUserControl;
		PrihodAdministratorUserControl prihodAdministratorUserControl;

		/// <summary>
		/// Border colour for the active left-side button. Top icons use TopIconSelectColor instead,
		/// and ResetAllButtonsSelectEffects sets both kinds back to white.
		/// </summary>
		private Brush ButtonSelectColor = new SolidColorBrush(Color.FromRgb(240, 209, 15));
		private Brush TopIconSelectColor = Brushes.Gray;

		private AdminDashboardTabs CurrentTab;

		/// <summary>
		/// Keyboard callbacks registered from outside through SetOnEscapePressHandler and
		/// SetOnEnterPressHandler. Every tab switch clears the Escape callback, so one from the
		/// previous control is not invoked.
		/// </summary>
		Action OnEscapePress;
		Action OnEnterPress;

		public AdminDashboardWindow()
		{
			InitializeComponent();

			// Temporary title: MetroWindow_Loaded calls ActivateSklad, whose SetTitle call
			// replaces it.
			this.Title = CurrentUser.Username + " - " + CurrentUser.Role;

			// Publishes this window through the static Admin.DashboardWindow so other code can
			// reach it.
			Admin.DashboardWindow = this;

			// Idle watchdog. Every 60 seconds it compares the current time with the time of the
			// last server request. At 240 minutes or more it closes the window and ends the loop;
			// for example, a last request at 10:00 leads to closing at the first check on or after
			// 14:00.
			Task.Run(() =>
			{
				while (true)
				{
					// Any exception during the check is swallowed, and the check runs again after
					// the next delay.
					try
					{
						if ((DateTime.Now - Server.Request.LastRequestTime).TotalMinutes >= 240)
						{
							// Close must run on the UI thread, so it is marshalled through the
							// Dispatcher from this background task.
							Dispatcher.Invoke(() =>
							{
								Close();
							});
							break;
						}
					}
					catch { }
					Task.Delay(60 * 1000).Wait();
				}
			});

			// The "printer" role loses the tab strip and the shop, sale, inventory and key-info
			// icons, which leaves it the warehouse view opened on load.
			if (CurrentUser.Role == "printer")
			{
				tabPanel.Visibility = Visibility.Hidden;
				shopIconBorder.Visibility = Visibility.Hidden;
				saleIconBorder.Visibility = Visibility.Hidden;
				inventarizaciyaIconBorder.Visibility = Visibility.Hidden;
				keyInfoIconBorder.Visibility = Visibility.Hidden;
			}
		}

		public void SetOnEscapePressHandler(Action action)
		{
			OnEscapePress = action;
		}

		public void SetOnEnterPressHandler(Action action)
		{
			OnEnterPress = action;
		}

		public void UnsetOnEscapePressHandler()
		{
			OnEscapePress = null;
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

		private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
		{
			// Barcode handling is set up for every role except "printer"; the warehouse tab then
			// opens as the start view.
			if (CurrentUser.Role != "printer")
			{
				BarcodeHandler.Init(this);
			}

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
			// Ends the process at once, skipping window Closing events and any other shutdown
			// code.
			Process.GetCurrentProcess().Kill();
		}

		private void MetroWindow_MouseDown(object sender, MouseButtonEventArgs e)
		{
			// Starts a window drag on a left-button press, unless the press began on a Rectangle,
			// StackPanel or TextBlock. DragMove throws when the left button is no longer down, so
			// its exception is ignored.
			if (!(e.OriginalSource is Rectangle || e.OriginalSource is StackPanel || e.OriginalSource is TextBlock) && e.ChangedButton == MouseButton.Left)
			{
				try
				{
					DragMove();
				}
				catch { }
			}
		}

		/// <summary>
		/// Drops the Escape handler, stops the old warehouse control's updates, replaces the panel
		/// content with a fresh control, records the tab, resets highlights, highlights the chosen
		/// button, then loads shops and sets the title.
		/// </summary>
		private void ActivateSklad()
		{
			try
			{
				UnsetOnEscapePressHandler();

				// Stops the previous warehouse control's updates before this field is overwritten
				// with a new control.
				DisposeTabs();
				dashboardPanel.Children.Clear();
				skladAdministratorUserControl = new SkladAdministratorUserControl();
				dashboardPanel.Children.Add(skladAdministratorUserControl);

				CurrentTab = AdminDashboardTabs.Sklad;
				ResetAllButtonsSelectEffects();
				skladButtonBorder.BorderBrush = ButtonSelectColor;

				skladAdministratorUserControl.RefreshShopsList();
				SetTitle("склад");

				// For "printer", the title goes back to plain "InventoryControl". Each action icon
				// is shown only if its letter appears anywhere in CurrentUser.Options; for
				// example, "ap" shows the add and print-barcode icons and hides the change and
				// delete icons.
				if (CurrentUser.Role == "printer")
				{
					SetTitle("");
					if (CurrentUser.Options.Contains("a"))
					{
						skladAdministratorUserControl.addProductIcon.Visibility = Visibility.Visible;
					}
					else
					{
						skladAdministratorUserControl.addProductIcon.Visibility = Visibility.Hidden;
					}

					if (CurrentUser.Options.Contains("c"))
					{
						skladAdministratorUserControl.changeIcon.Visibility = Visibility.Visible;
					}
					else
					{
						skladAdministratorUserControl.changeIcon.Visibility = Visibility.Hidden;
					}

					if (CurrentUser.Options.Contains("p"))
					{
						skladAdministratorUserControl.printBarcodeIcon.Visibility = Visibility.Visible;
					}
					else
					{
						skladAdministratorUserControl.printBarcodeIcon.Visibility = Visibility.Hidden;
					}

					if (CurrentUser.Options.Contains("d"))
					{
						skladAdministratorUserControl.deleteIcon.Visibility = Visibility.Visible;
					}
					else
					{
						skladAdministratorUserControl.deleteIcon.Visibility = Visibility.Hidden;
					}

					skladAdministratorUserControl.bottomPanel.Visibility = Visibility.Hidden;
					// Exact match only: when "p" is the sole option, the print-barcode icon is
					// removed and added again so it becomes the last child of managePanel, then
					// gets fixed margins.
					if (CurrentUser.Options == "p")
					{
						skladAdministratorUserControl.managePanel.Children.Remove(skladAdministratorUserControl.printBarcodeIcon);
						skladAdministratorUserControl.managePanel.Children.Add(skladAdministratorUserControl.printBarcodeIcon);
						skladAdministratorUserControl.printBarcodeIcon.Margin = new Thickness(10, 0, 15, 0);
					}
				}
			}
			catch (Exception exc)
			{
				// A failure while building the tab, including a null Options string for a printer
				// user, appears as a stop message and does not propagate.
				MessageWindows.Stop(exc.Message, "");
			}
		}

		private async void skladButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			ActivateSklad();
		}

		/// <summary>
		/// Only the warehouse control has its updates stopped here; the other tab controls are left
		/// alone. Exceptions are ignored, including the one from a null field before the first
		/// warehouse activation.
		/// </summary>
		private void DisposeTabs()
		{
			try
			{
				skladAdministratorUserControl.StopRealTimeUpdating();
			}
			catch { }
		}

		private void shopIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			UnsetOnEscapePressHandler();

			dashboardPanel.Children.Clear();
			// As in the other tab handlers, a new control replaces the old one. The shops tab is
			// set up through Init, not RefreshShopsList.
			shopsUserControl = new ShopsUserControl();
			dashboardPanel.Children.Add(shopsUserControl);

			CurrentTab = AdminDashboardTabs.Shops;
			ResetAllButtonsSelectEffects();
			DisposeTabs();
			shopIconBorder.BorderBrush = TopIconSelectColor;

			shopsUserControl.Init();
			SetTitle("магазины");
		}

		private void saleIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{

		}

		private async void kassaButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			UnsetOnEscapePressHandler();

			dashboardPanel.Children.Clear();
			tillAdministratorUserControl = new TillAdministratorUserControl();
			dashboardPanel.Children.Add(tillAdministratorUserControl);

			CurrentTab = AdminDashboardTabs.Kassa;
			ResetAllButtonsSelectEffects();
			DisposeTabs();
			kassaButtonBorder.BorderBrush = ButtonSelectColor;

			tillAdministratorUserControl.RefreshShopsList();
			SetTitle("касса");
		}

		private void spisanieButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			UnsetOnEscapePressHandler();

			dashboardPanel.Children.Clear();
			decomissionsAdministratorUserControl = new DecomissionsAdministratorUserControl();
			dashboardPanel.Children.Add(decomissionsAdministratorUserControl);

			CurrentTab = AdminDashboardTabs.Decomissions;
			ResetAllButtonsSelectEffects();
			DisposeTabs();
			spisanieButtonBorder.BorderBrush = ButtonSelectColor;

			decomissionsAdministratorUserControl.RefreshShopsList();
			SetTitle("списание");
		}

		private void vozvratButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			UnsetOnEscapePressHandler();

			dashboardPanel.Children.Clear();
			returnsAdministratorUserControl = new ReturnsAdministratorUserControl();
			dashboardPanel.Children.Add(returnsAdministratorUserControl);

			CurrentTab = AdminDashboardTabs.Returns;
			ResetAllButtonsSelectEffects();
			DisposeTabs();
			vozvratButtonBorder.BorderBrush = ButtonSelectColor;

			returnsAdministratorUserControl.RefreshShopsList();
			SetTitle("возвраты");
		}

		private void prihodButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			UnsetOnEscapePressHandler();

			dashboardPanel.Children.Clear();
			prihodAdministratorUserControl = new PrihodAdministratorUserControl();
			dashboardPanel.Children.Add(prihodAdministratorUserControl);

			CurrentTab = AdminDashboardTabs.Prihod;
			ResetAllButtonsSelectEffects();
			DisposeTabs();
			prihodButtonBorder.BorderBrush = ButtonSelectColor;

			prihodAdministratorUserControl.RefreshShopsList();
			SetTitle("приход");
		}

		private void inventarizaciyaIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			UnsetOnEscapePressHandler();

			dashboardPanel.Children.Clear();
			inventarizationsUserControl = new InventarizationsUserControl();
			dashboardPanel.Children.Add(inventarizationsUserControl);

			CurrentTab = AdminDashboardTabs.Inventarizations;
			ResetAllButtonsSelectEffects();
			DisposeTabs();
			// Top icons use the gray highlight, not the yellow one used by the left-side buttons.
			inventarizaciyaIconBorder.BorderBrush = TopIconSelectColor;

			inventarizationsUserControl.RefreshShopsList();
			SetTitle("инвентаризация");
		}

		private void ResetAllButtonsSelectEffects()
		{
			skladButtonBorder.BorderBrush = Brushes.White;
			prihodButtonBorder.BorderBrush = Brushes.White;
			vozvratButtonBorder.BorderBrush = Brushes.White;
			spisanieButtonBorder.BorderBrush = Brushes.White;
			kassaButtonBorder.BorderBrush = Brushes.White;

			shopIconBorder.BorderBrush = Brushes.White;
			saleIconBorder.BorderBrush = Brushes.White;
			inventarizaciyaIconBorder.BorderBrush = Brushes.White;
		}

		private void SetTitle(string text)
		{
			// Empty text gives the bare application name; otherwise the text is appended, so
			// "касса" gives "InventoryControl - касса". The result goes to both the OS window
			// title and the in-window titleTB.
			if (text == "")
			{
				Title = "InventoryControl";
				titleTB.Text = "InventoryControl";
			}
			else
			{
				Title = "InventoryControl - " + text;
				titleTB.Text = "InventoryControl - " + text;
			}
		}

		private void MetroWindow_KeyUp(object sender, KeyEventArgs e)
		{
			if (e.Key == Key.Escape)
			{
				try
				{
					// OnEscapePress is null after every tab switch until something sets it again.
					// The resulting exception is swallowed, so Escape then does nothing.
					OnEscapePress();
				}
				catch { }
			}

			// Releasing any key clears both modifier flags, not just the flag for the released
			// key. KeyDown sets them again on the next Shift or Ctrl press.
			General.ShiftKeyPressed = false;
			General.CtrlKeyPressed = false;
		}

		private void keyInfoIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			// Opens the key-info window modally, which blocks this window until it closes.
			new TariffExpireNotificationWindow().ShowDialog();
		}

		private void restoreButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			// Toggles between Normal and Maximized; from Minimized it goes to Normal.
			WindowState = WindowState == WindowState.Normal ? WindowState.Maximized : WindowState.Normal;
		}

		/// <summary>
		/// Sets the shared modifier flags in General; they stay true until the next KeyUp in this
		/// window.
		/// </summary>
		private void MetroWindow_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.Key == Key.LeftShift || e.Key == Key.RightShift)
			{
				General.ShiftKeyPressed = true;
			}

			if (e.Key == Key.LeftCtrl || e.Key == Key.RightCtrl)
			{
				General.CtrlKeyPressed = true;
			}
		}
	}
}
