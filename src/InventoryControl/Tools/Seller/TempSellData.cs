/*
 * Pairs a settable list of SaleProduct items with a settable int named ClientIndex.
 */
using System.Collections.Generic;
using InventoryControl.Entities;

namespace InventoryControl.Tools.Seller
{
    public class TempSellData
    {
        public List<SaleProduct> Products { get; set; }
        public int ClientIndex { get; set; }
    }
}
