using Newtonsoft.Json.Linq;
using System;

namespace InventoryControl.Entities
{
    /// <summary>
    /// A product brought back by a client. PriceWithDiscount is what the client paid back.
    /// </summary>
    public class Return
    {
        public int ID { get; set; }
        public string BarCode { get; set; }
        public string Title { get; set; }
        public string Model { get; set; }
        public string Color { get; set; }
        public string Size { get; set; }
        /// <summary>The product's name as Product.ToFullName joins it.</summary>
        public string FullName => new Product { Title = Title, Model = Model, Size = Size, Color = Color }.ToFullName();
        public int Count { get; set; }
        public decimal PriceWithDiscount { get; set; }
        public DateTime Date { get; set; }
        public string Note { get; set; }
        public string ClientID { get; set; }
        public string ClientName { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Return FromJson(JToken json)
        {
            return json.ToObject<Return>();
        }
    }

    /// <summary>
    /// Goods written off. Price is the unit price.
    /// </summary>
    public class Decommission
    {
        public int ID { get; set; }
        public string BarCode { get; set; }
        public string Title { get; set; }
        public string Model { get; set; }
        public string Color { get; set; }
        public string Size { get; set; }
        /// <summary>The product's name as Product.ToFullName joins it.</summary>
        public string FullName => new Product { Title = Title, Model = Model, Size = Size, Color = Color }.ToFullName();
        public int Count { get; set; }
        public decimal Price { get; set; }
        public DateTime Date { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Decommission FromJson(JToken json)
        {
            return json.ToObject<Decommission>();
        }
    }

    /// <summary>
    /// One product's stock-take line: ComingCount is the counted quantity, CurrentCount the quantity
    /// on record. Setting FullName also fills Title, Model, Size and Color, as Coming does.
    /// </summary>
    public class Inventarization
    {
        static readonly string[] splitter = { ",\u00A0" };

        public int ID { get; set; }
        public string BarCode { get; set; }

        private string _fullName;

        public string FullName
        {
            get
            {
                return _fullName;
            }

            set
            {
                _fullName = value;
                var arr = _fullName.Split(splitter, StringSplitOptions.None);
                if (arr.Length >= 2 && arr.Length <= 4)
                {
                    Title = arr[0];
                    Model = arr[1];
                    if (arr.Length >= 3) Size = arr[2];
                    if (arr.Length == 4) Color = arr[3];
                }
            }
        }

        public string Title { get; set; }
        public string Model { get; set; }
        public string Color { get; set; }
        public string Size { get; set; }
        public DateTime Date { get; set; }
        public int InitialCount { get; set; }
        public int ComingCount { get; set; }
        public int CurrentCount { get; set; }
        public int Disadvantage { get; set; }
        public decimal DisadvantagePrice { get; set; }
        public string DisadvantagesString { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Inventarization FromJson(JToken json)
        {
            return json.ToObject<Inventarization>();
        }
    }

    /// <summary>
    /// One day's stock-take totals for the summary grid.
    /// </summary>
    public class InventarizationReport
    {
        public DateTime Date { get; set; }
        public int InitialCount { get; set; }
        public int ComingCount { get; set; }
        public int CurrentCount { get; set; }
        public string DisadvantagesString { get; set; }
    }

    /// <summary>
    /// A product on the seller's stock-take page, with the count entered so far and its difference
    /// as shown in the grid.
    /// </summary>
    public class InventarizationProduct : Product
    {
        public string ComingCountString { get; set; }
        public string DisadvantagesString { get; set; }
    }
}
