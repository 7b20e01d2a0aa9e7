using InventoryControl.Server;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Reflection;
using System.Windows;

namespace InventoryControl.Service
{
    /// <summary>
    /// Asks the update host for the current program version and offers the download when it is
    /// newer than this one.
    /// </summary>
    public static class Updater
    {
        public static async void Check()
        {
            try
            {
                var response = await Request.GetAlternate(Request.UpdateHost, new Dictionary<string, string> { { "method", "get_version" } });
                var latest = new Version(response.Message.ToString());
                if (latest > Assembly.GetExecutingAssembly().GetName().Version &&
                    MessageBox.Show("Доступна новая версия " + latest + ". Скачать обновление?", "Обновление",
                        MessageBoxButton.YesNo, MessageBoxImage.Information) == MessageBoxResult.Yes)
                {
                    Process.Start(Request.UpdateDownloadLink);
                }
            }
            catch
            {
            }
        }
    }
}
