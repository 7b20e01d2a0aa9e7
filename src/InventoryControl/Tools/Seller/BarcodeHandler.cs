/*
 * Collects digits typed into a window and, when Enter follows a run of more than eight digits,
 * passes its last twelve to a registered callback. Init hooks both handlers into the window. Text
 * input builds the buffer and KeyDown decides on Enter whether it counts as a scan. The buffer,
 * callback and flags are static, so they are shared by every window set up here.
 */
using InventoryControl.Dashboards;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace InventoryControl.Tools.Seller
{
    public static class BarcodeHandler
    {
        public static void Init(Window window)
        {
            Dashboards.Seller.AddWindowKeyboardHandlers(window, Window_KeyDown, Window_PreviewTextInput);
        }

        private static string BarcodeInput = "";
        private static Action<string> OnInputBarcode = null;

        /// <summary>
        /// TAG - имеет только цифры
        /// </summary>
        public static void SetInputProductHandler(Action<string> action)
        {
            BarcodeInput = "";
            OnInputBarcode = action;
        }

        public static Action<string> GetInputProductHandler()
        {
            return OnInputBarcode;
        }

        /// <summary>
        /// When set, the next text input event is skipped and the flag is cleared, so exactly one
        /// character stays out of the buffer.
        /// </summary>
        public static bool CharFromControl = false;

        private static void Window_PreviewTextInput(object sender, TextCompositionEventArgs e)
        {
            if (CharFromControl)
            {
                CharFromControl = false; return;
            }
            // A space is marked handled so the focused control never receives it; as a non-digit
            // it also clears the buffer below.
            if (e.Text == " ") e.Handled = true;
            if (e.Text.All(c => Char.IsDigit(c)))
            {
                BarcodeInput += e.Text;
            }
            else
            {
                BarcodeInput = "";
            }
        }

        public static bool EnterFromScanner { get; private set; }

        private static void Window_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Return || e.Key == Key.Enter)
            {
                if (BarcodeInput.Length > 8)
                {
                    if (BarcodeInput.Length > 12)
                    {
                        // Keeps only the last twelve digits; for example a 14-digit buffer
                        // "12345678901234" becomes "345678901234".
                        BarcodeInput = BarcodeInput.Remove(0, BarcodeInput.Length - 12);
                    }
                    if (OnInputBarcode != null)
                    {
                        OnInputBarcode(BarcodeInput);
                    }
                    BarcodeInput = "";
                    // Lets other code tell that this Enter ended a scan; any other key press
                    // resets it to false and leaves the event unhandled.
                    EnterFromScanner = true;
                    e.Handled = true;
                    return;
                }
            }
            EnterFromScanner = false;
            e.Handled = false;
        }
    }
}
