using System;

namespace InventoryControl.Printer
{
    /// <summary>
    /// Makes barcodes for new products: 12 digits, the most that BarcodeHandler keeps from a scan,
    /// starting with 2 (the range for in-store codes).
    /// </summary>
    public static class BarcodeGenerator
    {
        private static readonly Random random = new Random();

        public static string Generate()
        {
            lock (random)
            {
                return "2" + random.Next(0, 100000).ToString("D5") + random.Next(0, 1000000).ToString("D6");
            }
        }
    }
}
