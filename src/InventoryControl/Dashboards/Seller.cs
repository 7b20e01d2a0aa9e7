/*
 * Keeps static state shared by the seller dashboard and its pages: the current shop, the dashboard
 * window, window-level keyboard hooks and one close guard. A page registers a guard with
 * SetAcceptClosePageHandler, and the dashboard calls AcceptClosePage before leaving that page. The
 * dashboard goes ahead only when the guard returns true.
 */
using InventoryControl.Entities;
using System;
using System.Windows;
using System.Windows.Input;

namespace InventoryControl.Dashboards
{
    public static class Seller
    {
        public static int ShopID;
        public static Shop Shop;

        public static SellerDashboardWindow DashboardWindow { get; set; }

        static KeyEventHandler _keyDown = null;
        static TextCompositionEventHandler _previewTextInput = null;
        static Window _window = null;

        public static void AddWindowKeyboardHandlers(Window window, Action<object, KeyEventArgs> keyDown, Action<object, TextCompositionEventArgs> previewTextInput)
        {
            // The window and both delegates sit in static fields, so only the latest registration
            // is remembered here.
            _window = window;
            _previewTextInput = new TextCompositionEventHandler(previewTextInput);
            _keyDown = new KeyEventHandler(keyDown);
            TextCompositionManager.AddPreviewTextInputStartHandler(window, _previewTextInput);
            // Because handledEventsToo is true, keyDown runs even when an element inside the
            // window has already marked the key event handled.
            window.AddHandler(UIElement.KeyDownEvent, _keyDown, handledEventsToo: true);
        }

        static Func<bool> acceptClosePage = null;

        public static bool AcceptClosePage()
        {
            // With no guard registered, leaving the page is always allowed.
            if (acceptClosePage == null)
            {
                return true;
            }

            return acceptClosePage();
        }

        public static void SetAcceptClosePageHandler(Func<bool> func)
        {
            acceptClosePage = func;
        }
    }
}
