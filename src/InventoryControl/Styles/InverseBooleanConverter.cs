/*
 * Flips a bool for WPF bindings, the same way in both directions.
 */
namespace InventoryControl.Styles
{
    using System;
    using System.Windows.Data;

    public class InverseBooleanConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // A null or non-bool value counts as false and therefore becomes true.
            return !(value as bool? ?? false);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return !(value as bool? ?? false);
        }
    }
}
