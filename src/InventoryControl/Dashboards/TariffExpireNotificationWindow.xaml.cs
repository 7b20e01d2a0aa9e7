/*
 * When the window loads, it asks the server for the state of App.SoftKey and fills the text blocks
 * with the owner, the tariff, the dates and the time left. If the request fails, the reason goes
 * into errorTB instead. The progress ring stops in both cases.
 */
using InventoryControl.Server;
using MahApps.Metro.Controls;
using System;
using System.Windows;

namespace InventoryControl.Dashboards
{
    /// <summary>
    /// Shows this installation's licence key as the trial server describes it: owner, tariff,
    /// dates and the time left.
    /// </summary>
    public partial class TariffExpireNotificationWindow : MetroWindow
    {
        public TariffExpireNotificationWindow()
        {
            InitializeComponent();
        }

        private async void MetroWindow_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                var key = await SoftKeys.GetKeyInfo(App.SoftKey);
                keyTB.Text = key.Key;
                emailTB.Text = key.Email;
                tariffTB.Text = key.IsTrial ? "Пробный" : "Полный";
                createDateTB.Text = key.CreateDate.ToShortDateString();
                expireDateTB.Text = key.ExpireDate.ToShortDateString();
                // Negative seconds are clamped to zero so the TimeSpan never goes negative. For
                // example, 90000 seconds gives 1 day and 1 hour.
                var rest = TimeSpan.FromSeconds(Math.Max(key.RestSeconds, 0));
                restTB.Text = key.RestSeconds > 0 ? rest.Days + " дн. " + rest.Hours + " ч." : "Срок действия истёк";
            }
            catch (Exception ex)
            {
                errorTB.Text = "Не удалось получить данные ключа: " + ex.Message;
            }
            // This sits after the try/catch, so the ring stops on success and on failure alike.
            progressRing.IsActive = false;
        }
    }
}
