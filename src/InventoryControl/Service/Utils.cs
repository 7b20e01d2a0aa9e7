using System;
using System.Globalization;
using System.Windows;
using System.Windows.Media;
using System.Windows.Media.Imaging;

namespace InventoryControl.Service
{
    /// <summary>
    /// Formatting and small conversions shared by the screens.
    /// </summary>
    public static class Utils
    {
        /// <summary>
        /// The date and time as the server's date_from/date_to parameters take them.
        /// </summary>
        public static string DateToShortStr(DateTime date)
        {
            return date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
        }

        public static string ToPriceString(this decimal price)
        {
            return price.ToString("0.00");
        }

        public static Visibility ToVisibility(this bool visible)
        {
            return visible ? Visibility.Visible : Visibility.Collapsed;
        }

        /// <summary>
        /// How much of total is done, in whole percent; 0 when total is unknown.
        /// </summary>
        public static int GetPercent(int total, int done)
        {
            return total <= 0 ? 0 : (int)(done * 100L / total);
        }

        /// <summary>
        /// An image built into the program from the Resources folder.
        /// </summary>
        public static ImageSource LoadBitmapFromResource(string name)
        {
            return new BitmapImage(new Uri("pack://application:,,,/Resources/" + name));
        }
    }
}
