// Stand-in for MahApps.Metro (MahApps.Metro.dll): the few controls InventoryControl's windows use,
// written from their callers, built on plain WPF controls.
using System;
using System.Globalization;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;

[assembly: XmlnsDefinition("http://metro.mahapps.com/winfx/xaml/controls", "MahApps.Metro.Controls")]

namespace MahApps.Metro.Controls.Dialogs
{
    /// <summary>Metro dialogs; InventoryControl only imports this namespace.</summary>
    public static class DialogManager { }
}

namespace MahApps.Metro.Controls
{
    public class MetroWindow : Window
    {
        public static readonly DependencyProperty ShowTitleBarProperty =
            DependencyProperty.Register("ShowTitleBar", typeof(bool), typeof(MetroWindow), new PropertyMetadata(true,
                (d, e) => ((Window)d).WindowStyle = (bool)e.NewValue ? WindowStyle.SingleBorderWindow : WindowStyle.None));

        public bool ShowTitleBar
        {
            get { return (bool)GetValue(ShowTitleBarProperty); }
            set { SetValue(ShowTitleBarProperty, value); }
        }
    }

    /// <summary>
    /// A date picker whose SelectedDate keeps the time of day it was given: picking another day
    /// keeps the time, so a range set to 00:00:00-23:59:59 stays whole days.
    /// </summary>
    public class DateTimePicker : DatePicker
    {
        public static new readonly DependencyProperty SelectedDateProperty = DependencyProperty.Register("SelectedDate", typeof(DateTime?), typeof(DateTimePicker),
            new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, (d, e) =>
            {
                var day = ((DateTime?)e.NewValue)?.Date;
                if (((DatePicker)d).SelectedDate != day) ((DatePicker)d).SelectedDate = day;
            }));

        public new DateTime? SelectedDate
        {
            get { return (DateTime?)GetValue(SelectedDateProperty); }
            set { SetValue(SelectedDateProperty, value); }
        }

        public DateTimePicker()
        {
            SelectedDateChanged += (s, e) =>
            {
                DateTime? day = ((DatePicker)this).SelectedDate, current = SelectedDate;
                if (day != current?.Date)
                    SelectedDate = day?.Date + (current?.TimeOfDay ?? TimeSpan.Zero);
            };
        }
    }

    public class MetroProgressBar : ProgressBar { }

    /// <summary>Busy indicator: an indeterminate bar shown while IsActive.</summary>
    public class ProgressRing : ProgressBar
    {
        /// <summary>
        /// IsActive defaults to false here, and the constructor starts the bar collapsed, so
        /// nothing shows until a binding sets it; MahApps' ProgressRing defaults IsActive to true.
        /// </summary>
        public static readonly DependencyProperty IsActiveProperty =
            DependencyProperty.Register("IsActive", typeof(bool), typeof(ProgressRing), new PropertyMetadata(false, (d, e) =>
            {
                var ring = (ProgressRing)d;
                ring.IsIndeterminate = (bool)e.NewValue;
                ring.Visibility = (bool)e.NewValue ? Visibility.Visible : Visibility.Collapsed;
            }));

        public ProgressRing() { Visibility = Visibility.Collapsed; }

        public bool IsActive
        {
            get { return (bool)GetValue(IsActiveProperty); }
            set { SetValue(IsActiveProperty, value); }
        }
    }

    /// <summary>A text box holding a number between Minimum and Maximum; Up/Down step by Interval.</summary>
    public class NumericUpDown : TextBox
    {
        /// <summary>
        /// Only typed text and the Up/Down keys clamp the value here; a Value set in code or
        /// through a binding stays out of range, unlike MahApps, whose NumericUpDown coerces Value
        /// into Minimum..Maximum.
        /// </summary>
        public static readonly DependencyProperty ValueProperty = DependencyProperty.Register("Value", typeof(double?), typeof(NumericUpDown),
            new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, (d, e) => ((NumericUpDown)d).ShowValue()));
        public static readonly DependencyProperty MinimumProperty = DependencyProperty.Register("Minimum", typeof(double), typeof(NumericUpDown), new PropertyMetadata(double.MinValue));
        public static readonly DependencyProperty MaximumProperty = DependencyProperty.Register("Maximum", typeof(double), typeof(NumericUpDown), new PropertyMetadata(double.MaxValue));
        public static readonly DependencyProperty IntervalProperty = DependencyProperty.Register("Interval", typeof(double), typeof(NumericUpDown), new PropertyMetadata(1.0));

        public double? Value { get { return (double?)GetValue(ValueProperty); } set { SetValue(ValueProperty, value); } }
        public double Minimum { get { return (double)GetValue(MinimumProperty); } set { SetValue(MinimumProperty, value); } }
        public double Maximum { get { return (double)GetValue(MaximumProperty); } set { SetValue(MaximumProperty, value); } }
        public double Interval { get { return (double)GetValue(IntervalProperty); } set { SetValue(IntervalProperty, value); } }

        bool showing;

        void ShowValue()
        {
            showing = true;
            Text = Value.HasValue ? Value.Value.ToString(CultureInfo.CurrentCulture) : "";
            showing = false;
        }

        protected override void OnTextChanged(TextChangedEventArgs e)
        {
            base.OnTextChanged(e);
            if (showing) return;
            double v;
            if (string.IsNullOrWhiteSpace(Text)) Value = null;
            else if (double.TryParse(Text, NumberStyles.Float, CultureInfo.CurrentCulture, out v)) Value = Math.Max(Minimum, Math.Min(Maximum, v));
        }

        protected override void OnLostFocus(RoutedEventArgs e)
        {
            base.OnLostFocus(e);
            ShowValue();
        }

        protected override void OnPreviewKeyDown(KeyEventArgs e)
        {
            if (e.Key == Key.Up || e.Key == Key.Down)
            {
                Value = Math.Max(Minimum, Math.Min(Maximum, (Value ?? 0) + (e.Key == Key.Up ? Interval : -Interval)));
                e.Handled = true;
            }
            base.OnPreviewKeyDown(e);
        }
    }
}
