/*
 * Lets an administrator turn a fixed set of discounts on or off for each shop, or lets a seller do
 * so for its own shop. Each discount is a clickable border, and the only record of whether it is
 * selected is its BorderBrush. Choosing a shop in shopCB paints the borders from that shop's
 * stored Discounts. SaveShop rebuilds the list from the borders, sends it with Shops.EditShop, and
 * restores the old list if the call throws. The haveChanges flag links the tile clicks to the
 * prompts raised when the shop list opens or the window closes.
 */
using InventoryControl.Entities;
using InventoryControl.Server;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;

namespace InventoryControl.Tools.Admin
{
    public partial class ShopDiscountsWindow
    {
        decimal USDToUAH = -1;
        Visual DeleteVisual;
        Style IconGrayStyle;
        string Currency;
        System.Windows.Controls.Border currentOrderImageBorder;
        /// <summary>
        /// The gold brush marks a selected tile. Both painting and SaveShop use this same field, so
        /// comparing brushes by reference is reliable.
        /// </summary>
        SolidColorBrush selectedBorderColor = Brushes.Gold;

        /// <summary>
        /// Set by any tile click. Cleared by a successful save, by loading a shop, or by answering
        /// No to the drop-down prompt. Read by the drop-down and closing handlers.
        /// </summary>
        bool haveChanges = false;

        Dictionary<string, bool> FieldsOnlyReadSettings = new Dictionary<string, bool>()
        {
            { "Address",          true },
            { "TransportCompany", true },
            { "Title",            true },
            { "Price",            true },
            { "Spot",             true },
            { "PhotoBase64",      true },
            { "Note",             true },
        };

       Shop selectedShop;

        public ShopDiscountsWindow()
        {
            InitializeComponent();
            DeleteVisual = (Visual)this.FindResource("appbar_delete");
            IconGrayStyle = (Style)this.FindResource("controlIconsGrayStyle");
            // A seller (saleIcon of the seller dashboard) has no shop list: it edits its own shop.
            Dashboards.Admin.Shops = Dashboards.Admin.Shops ?? new List<Shop> { Dashboards.Seller.Shop };

            foreach (var userDashboard in Dashboards.Admin.Shops)
            {
                shopCB.Items.Add(userDashboard.Name);
            }

            // With no shops the save button stays disabled, so SaveShop cannot run while
            // selectedShop is unset.
            completeButton.IsEnabled = Dashboards.Admin.Shops.Count > 0;
            if (Dashboards.Admin.Shops.Count > 0)
            {
                // Setting the index raises shopCB_SelectionChanged, which sets selectedShop and
                // paints the tiles. That is why it runs after InitializeComponent has created the
                // borders.
                shopCB.SelectedIndex = 0;
            }
        }

        async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            
        }

        async void completeButton_Click(object sender, RoutedEventArgs e)
        {
            await SaveShop();
        }

        /// <summary>
        /// Returns true only when the server accepted the edit. MetroWindow_Closing relies on this
        /// result to decide whether to close.
        /// </summary>
        async System.Threading.Tasks.Task<bool> SaveShop()
        {
            // The list is rebuilt only from the nine tiles: UAH values first, then percent values.
            // Example: if uah50 and percent5 are gold, the saved list is [UAH 50, Percent 5]. A
            // stored value outside these nine, such as Percent 4, is never painted and so is not
            // written back.
            var discounts = new List<Entities.Discount>();
            if (uah5.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount () { Type = DiscountType.UAH, Value = 5 });
            if (uah10.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.UAH, Value = 10 });
            if (uah15.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.UAH, Value = 15 });
            if (uah20.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.UAH, Value = 20 });
            if (uah50.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.UAH, Value = 50 });
            if (percent3.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.Percent, Value = 3 });
            if (percent5.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.Percent, Value = 5 });
            if (percent7.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.Percent, Value = 7 });
            if (percent10.BorderBrush == selectedBorderColor)
                discounts.Add(new Discount() { Type = DiscountType.Percent, Value = 10 });

            // Snapshot taken before the shop is changed in place, so a failed save can put the
            // in-memory shop back as it was.
            var oldDiscounts = selectedShop.Discounts.ToList();
            selectedShop.Discounts = discounts;

            waitLabel.Text  = "Сохранение";
            waitPanel.Visibility = Visibility.Visible;
            var result = false;
            try
            {
                await Shops.EditShop(selectedShop);
                result = true;
                // Cleared only on success. After a failure, closing the window or opening the shop
                // list still asks about saving.
                haveChanges = false;
            }
            catch (Exception e)
            {
                MessageWindows.Stop("Сохранить не удалось: " + e.Message, "");
                // Restores the previous list so the shared Shop object matches what the server
                // still holds.
                selectedShop.Discounts = oldDiscounts;
            }
            waitPanel.Visibility = Visibility.Hidden;
            if (result)
            {
                MessageWindows.Information("Сохранено!", "");
            }
            return result;
        }

        /// <summary>
        /// Toggles a tile between gold (selected) and white. Every tile's click is routed here.
        /// </summary>
        void skladButton_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            var border = (sender as System.Windows.Controls.Border);
            if (border.BorderBrush == selectedBorderColor)
            {
                border.BorderBrush = Brushes.White;
            }
            else
            {
                border.BorderBrush = selectedBorderColor;
            }
            
            // Any click marks the form as changed, even one that toggles a tile back to its
            // original state.
            haveChanges = true;
            return;
        }

        void Image_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        void shopCB_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            if (shopCB.SelectedIndex > -1)
            {
                // The index maps straight into Dashboards.Admin.Shops because the constructor
                // filled shopCB in the same order.
                selectedShop = Dashboards.Admin.Shops[shopCB.SelectedIndex];
                // Example: if the stored Discounts are {Percent 5, UAH 50}, then percent5 and
                // uah50 turn gold and the other seven tiles turn white.
                var percentDiscounts = selectedShop.Discounts.Where(d => d.Type == DiscountType.Percent);

                if (percentDiscounts.Any(d => d.Value == 3))
                {
                    percent3.BorderBrush = selectedBorderColor;
                }
                else
                { 
                    percent3.BorderBrush = Brushes.White;
                }
                if (percentDiscounts.Any(d => d.Value == 5))
                {
                    percent5.BorderBrush = selectedBorderColor;
                }
                else
                {
                    percent5.BorderBrush = Brushes.White;
                }
                if (percentDiscounts.Any(d => d.Value == 7))
                {
                    percent7.BorderBrush = selectedBorderColor;
                }
                else
                {
                    percent7.BorderBrush = Brushes.White;
                }
                if (percentDiscounts.Any(d => d.Value == 10))
                {
                    percent10.BorderBrush = selectedBorderColor;
                }
                else
                {
                    percent10.BorderBrush = Brushes.White;
                }

                var UAHDiscounts = selectedShop.Discounts.Where(d => d.Type == DiscountType.UAH);
                if (UAHDiscounts.Any(d => d.Value == 5))
                {
                    uah5.BorderBrush = selectedBorderColor;
                }
                else
                {
                    uah5.BorderBrush = Brushes.White;
                }
                if (UAHDiscounts.Any(d => d.Value == 10))
                {
                    uah10.BorderBrush = selectedBorderColor;
                }
                else
                {
                    uah10.BorderBrush = Brushes.White;
                }
                if (UAHDiscounts.Any(d => d.Value == 15))
                {
                    uah15.BorderBrush = selectedBorderColor;
                }
                else
                {
                    uah15.BorderBrush = Brushes.White;
                }
                if (UAHDiscounts.Any(d => d.Value == 20))
                {
                    uah20.BorderBrush = selectedBorderColor;
                }
                else
                {
                    uah20.BorderBrush = Brushes.White;
                }
                if (UAHDiscounts.Any(d => d.Value == 50))
                {
                    uah50.BorderBrush = selectedBorderColor;
                }
                else
                {
                    uah50.BorderBrush = Brushes.White;
                }

                // The tiles now mirror the stored state exactly, so there is nothing unsaved.
                haveChanges = false;
            }
            
        }

        /// <summary>
        /// Checks for unsaved edits before the user can pick another shop, because picking one
        /// repaints every tile from the new shop's data.
        /// </summary>
        async void shopCB_DropDownOpened(object sender, EventArgs e)
        {
            if (haveChanges)
            {

                if (MessageBox.Show("Сохранить изменения скидок текущего магазина?", "Предупреждение", MessageBoxButton.YesNo, MessageBoxImage.Warning) == MessageBoxResult.Yes)
                {
                    await SaveShop();
                }
                else
                {
                    // Declining drops the pending flag, so the closing handler will not ask again
                    // about these edits.
                    haveChanges = false;
                }
            }
        }

        async void MetroWindow_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            // A visible wait panel means SaveShop is still awaiting the server.
            if (waitPanel.Visibility == Visibility.Visible)
            {
                if (MessageBox.Show("Отменить процесс сохранения?", "Предупреждение", MessageBoxButton.YesNo, MessageBoxImage.Warning) != MessageBoxResult.Yes)
                {
                    // Keeps the window open unless the user confirms abandoning the save in
                    // progress.
                    e.Cancel = true;
                }
                return;
            }
            if (haveChanges)
            {
                if (MessageBox.Show("Сохранить изменения скидок текущего магазина?", "Предупреждение", MessageBoxButton.YesNo, MessageBoxImage.Warning) == MessageBoxResult.Yes)
                {
                    // Cancel has to be set before the await, because the closing event reads it
                    // once the handler returns at its first await.
                    e.Cancel = true;
                    if (await SaveShop())
                    {
                        // Calling Close raises Closing again. By then SaveShop has cleared
                        // haveChanges and hidden the wait panel, so the second pass lets the
                        // window close. If the save failed, the window stays open.
                        this.Close();
                    }
                }
            }
        }
    }
}
