using InventoryControl.Entities;
using System.Collections.Generic;
using System.Linq;

namespace InventoryControl.Service
{
    /// <summary>
    /// Text search over product lists.
    /// </summary>
    public static class Search
    {
        /// <summary>
        /// Shows the products whose barcode or name holds every word of the lower-case query; an
        /// empty query shows them all.
        /// </summary>
        public static void FilterInventariationProducts(string lowerQuery, SynchronizedObservableCollection<InventarizationProduct> products)
        {
            FilterProducts(lowerQuery, products);
        }

        /// <summary>
        /// The same rule for any product list (the warehouse and the till).
        /// </summary>
        public static void FilterProducts(string lowerQuery, IEnumerable<Product> products)
        {
            var words = lowerQuery.Split(new[] { ' ' }, System.StringSplitOptions.RemoveEmptyEntries);
            foreach (var product in products)
            {
                string text = (product.BarCode + " " + product.ToFullName()).ToLower();
                product.IsVisible = words.All(w => text.Contains(w));
            }
        }
    }
}
