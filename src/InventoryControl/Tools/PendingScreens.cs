// Placeholders for the screens the dashboards open that are not written yet (the warehouse, the
// point of sale, and the seller's and admin's decommission, return and coming pages). Each only
// says so on screen and has just the members the dashboards call. Delete this file when the real
// screens are written.
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;

namespace InventoryControl.Tools
{
    public class PendingScreen : UserControl
    {
        protected readonly StackPanel Body = new StackPanel { HorizontalAlignment = HorizontalAlignment.Center, VerticalAlignment = VerticalAlignment.Center };

        public PendingScreen()
        {
            Body.Children.Add(new TextBlock { Text = "Раздел ещё не готов", FontSize = 18 });
            Content = Body;
        }
    }
}

namespace InventoryControl.Tools.Admin
{
}

namespace InventoryControl.Tools.Seller
{
    public class SkladSellerUserControl : PendingScreen
    {
        public Task Init(bool force, string barcode) { return Task.CompletedTask; }
        public void StopRealTimeUpdating() { }
    }

    public class ReturnsSellerUserControl : PendingScreen
    {
        public Task Init(bool force) { return Task.CompletedTask; }
    }

    public class DecomissionsSellerUserControl : PendingScreen
    {
        public Task Init(bool force) { return Task.CompletedTask; }
    }

    public class PrihodSellerUserControl : PendingScreen
    {
        public Task Init(bool force) { return Task.CompletedTask; }
    }
}
