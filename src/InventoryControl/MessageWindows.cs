/*
 * Wraps MessageBox with an OK button, an icon and a default caption.
 */
using System.Windows;

namespace InventoryControl
{
    /// <summary>
    /// Modal message boxes for errors and information.
    /// </summary>
    public static class MessageWindows
    {
        public static void Stop(string message, string title = "")
        {
            // An empty title, which is also the default, is replaced by the standard error
            // caption.
            MessageBox.Show(message, title == "" ? "Ошибка" : title, MessageBoxButton.OK, MessageBoxImage.Stop);
        }

        public static void Information(string message, string title = "")
        {
            MessageBox.Show(message, title == "" ? "Информация" : title, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
