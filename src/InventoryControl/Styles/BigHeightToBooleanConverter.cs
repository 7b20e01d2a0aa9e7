/*
 * Maps a height to a Boolean for one-way bindings: true only above 50, so exactly 50 gives false.
 */
namespace InventoryControl.Styles
{
    using System;
    using System.Windows.Data;
    
    public class BigHeightToBooleanConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // value must be a boxed double, since unboxing any other type throws
            // InvalidCastException.
            return ((double)value) > 50;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new Exception("Nope.");
        }
    }
}
