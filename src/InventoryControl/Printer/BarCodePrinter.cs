/*
 * Builds the label as a WPF visual sized in device-independent units (1/96 inch): the text lines
 * on top and a barcode image filling the lower half. It lays the visual out and sends it straight
 * to the printer without showing a dialog. The work runs synchronously on the caller's thread, so
 * the returned task is already complete.
 */
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using ZXing;
using ZXing.Common;

namespace InventoryControl.Printer
{
    /// <summary>
    /// Prints a product label (title, colour, details and a Code 128 barcode) on the default
    /// printer, with the label margins from Config.
    /// </summary>
    public static class BarCodePrinter
    {
        public static Task Print(string title, string color, string info, string barcode, LabelSize size)
        {
            // Label width and height in millimetres.
            double widthMm = size == LabelSize.Small ? 30 : size == LabelSize.Middle ? 43 : 58;
            double heightMm = size == LabelSize.Small ? 20 : size == LabelSize.Middle ? 25 : 40;
            // Converts millimetres to units at 96 per inch (25.4 mm). For example, a Middle label
            // of 43 × 25 mm becomes about 162.5 × 94.5.
            double width = widthMm * 96 / 25.4, height = heightMm * 96 / 25.4;
            double fontSize = size == LabelSize.Small ? 7 : size == LabelSize.Middle ? 8 : 11;

            var config = Config.Current;
            var panel = new StackPanel
            {
                Width = width,
                Height = height,
                Background = Brushes.White,
                Margin = new Thickness(config.LabelLeftMargin, config.LabelTopMargin, config.LabelRightMargin, config.LabelBottomMargin)
            };
            foreach (var line in new[] { title, color, info })
            {
                // Empty lines are skipped, so the remaining lines move up.
                if (!string.IsNullOrEmpty(line))
                    panel.Children.Add(new TextBlock { Text = line, FontSize = fontSize, TextAlignment = TextAlignment.Center, TextTrimming = TextTrimming.CharacterEllipsis });
            }
            var writer = new ZXing.Presentation.BarcodeWriter
            {
                Format = BarcodeFormat.CODE_128,
                Options = new EncodingOptions { Width = (int)width, Height = (int)(height / 2), Margin = 2 }
            };
            panel.Children.Add(new Image { Source = writer.Write(barcode), Stretch = Stretch.Uniform, Height = height / 2 });

            var outer = new Border { Child = panel };
            // A visual created in code has no size until it is measured and arranged. Without
            // these steps it would print empty.
            outer.Measure(new Size(double.PositiveInfinity, double.PositiveInfinity));
            outer.Arrange(new Rect(outer.DesiredSize));
            outer.UpdateLayout();

            var dialog = new PrintDialog();
            dialog.PrintVisual(outer, "Этикетка " + barcode);
            return Task.CompletedTask;
        }
    }
}
