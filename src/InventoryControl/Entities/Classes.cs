/*
 * Defines the data objects exchanged as JSON through Newtonsoft. Several have ToJson/FromJson
 * wrappers over JToken.FromObject and ToObject, which map public properties by name.
 * Product.ToFullName joins Title, Model, Size and Color with a comma plus a no-break space. The
 * FullName setters of Coming and Sale split that form back into the four properties. Report and
 * TillTotalInfo bundle lists of other records, and those lists start empty.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Linq;

namespace InventoryControl.Entities
{
    public class Encashment
    {
        public int ID { get; set; }
        public decimal Price { get; set; }
        public string Note { get; set; }
        public DateTime Date { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Encashment FromJson(JToken json)
        {
            return json.ToObject<Encashment>();
        }
    }

    public class Report
    {
        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Report FromJson(JToken json)
        {
            return json.ToObject<Report>();
        }

        /// <summary>
        /// The lists start empty, so a new Report serializes with empty arrays and can be filled
        /// without null checks.
        /// </summary>
        public List<Decommission> Decommissions { get; set; } = new List<Decommission>();
        public List<Return> Returns { get; set; } = new List<Return>();
        public List<Coming> Comings { get; set; } = new List<Coming>();
        public List<Inventarization> Inventarizations { get; set; } = new List<Inventarization>();
    }

    public class Coming
    {
        /// <summary>
        /// The separator is a comma followed by U+00A0, a no-break space, matching what
        /// Product.ToFullName writes.
        /// </summary>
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
                // FromJson also runs this setter when the JSON carries FullName, so the four parts
                // can be set both from it and from their own JSON properties.
                _fullName = value;
                var arr = _fullName.Split(splitter, StringSplitOptions.None);
                // One part, or more than four, matches no case, so Title, Model, Size and Color
                // keep their previous values.
                switch (arr.Length)
                {
                    case 2:
                        Title = arr[0];
                        Model = arr[1];
                        break;
                    case 3:
                        Title = arr[0];
                        Model = arr[1];
                        Size = arr[2];
                        break;
                    case 4:
                        Title = arr[0];
                        Model = arr[1];
                        Size = arr[2];
                        Color = arr[3];
                        break;
                }
            }
        }

        public string Title { get; set; }
        public string Model { get; set; }
        public string Size { get; set; }
        public string Color { get; set; }
        public decimal Price { get; set; }
        public int Count { get; set; }
        public DateTime Date { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Coming FromJson(JToken json)
        {
            return json.ToObject<Coming>();
        }
    }

    public class Sale
    {
        static readonly string[] splitter = { ",\u00A0" };

        public int ID { get; set; }
        public string BarCode { get; set; }
        public string ClientID { get; set; }
        public string ClientName { get; set; }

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

                // Text in the no-break-space form is split exactly as in Coming, and the return
                // skips the plain-comma fallback.
                if (_fullName.Contains(",\u00A0"))
                {
                    var arr1 = _fullName.Split(splitter, StringSplitOptions.None);
                    switch (arr1.Length)
                    {
                        case 2:
                            Title = arr1[0];
                            Model = arr1[1];
                            break;
                        case 3:
                            Title = arr1[0];
                            Model = arr1[1];
                            Size = arr1[2];
                            break;
                        case 4:
                            Title = arr1[0];
                            Model = arr1[1];
                            Size = arr1[2];
                            Color = arr1[3];
                            break;
                    }
                    return;
                }

                // The fallback splits on plain commas and trims each part, so "Cap, K2 , L"
                // becomes Title Cap, Model K2 and Size L.
                var arr = _fullName.Split(new string[] { "," }, StringSplitOptions.None)
                                    .Select(s => s.Trim()).ToArray();

                // As above, one part or more than four leaves Title, Model, Size and Color
                // unchanged.
                switch (arr.Length)
                {
                    case 2:
                        Title = arr[0];
                        Model = arr[1];
                        break;
                    case 3:
                        Title = arr[0];
                        Model = arr[1];
                        Size = arr[2];
                        break;
                    case 4:
                        Title = arr[0];
                        Model = arr[1];
                        Size = arr[2];
                        Color = arr[3];
                        break;
                }
            }
        }
        public string Title { get; set; }
        public string Model { get; set; }
        public string Size { get; set; }
        public string Color { get; set; }

        public decimal Price { get; set; }
        public decimal Discount { get; set; }
        public int Count { get; set; }
        public DateTime Date { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Sale FromJson(JToken json)
        {
            return json.ToObject<Sale>();
        }
    }

    public class SaleProduct
    {
        public Product Product { get; set; }
        public int Count { get; set; }
        public Discount Discount { get; set; }
    }

    public class TillTotalInfo
    {
        public decimal TotalSalesPriceFrom1January { get; set; }
        public decimal TotalCash { get; set; }
        public decimal TodayCash { get; set; }
        /// <summary>
        /// These lists start empty rather than null, so a fresh instance can be filled or
        /// enumerated directly.
        /// </summary>
        public List<Sale> Sales { get; set; } = new List<Sale>();
        public List<Return> Returns { get; set; } = new List<Return>();
        public List<Encashment> Encashments { get; set; } = new List<Encashment>();
    }

    public class User
    {
        public string Username { get; set; }
        public string Password { get; set; }
        public string Options { get; set; }
    }

    public class Shop
    {
        public int ID { get; set; }
        public string Name { get; set; }
        /// <summary>
        /// Discounts has no initializer, so it is null until it is assigned or filled by FromJson.
        /// </summary>
        public List<Discount> Discounts { get; set; }
        public string SellerLogin { get; set; }
        public string SellerPassword { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Shop FromJson(JToken json)
        {
            return json.ToObject<Shop>();
        }
    }

    public class Product
    {
        public int ID { get; set; }
        public int ShopID { get; set; }
        public string BarCode { get; set; }
        public string Title { get; set; }
        public string Model { get; set; }
        public string Size { get; set; }
        public string Color { get; set; }
        public decimal Price { get; set; }
        public int InitialCount { get; set; }
        public int ComingCount { get; set; }
        public int CurrentCount { get; set; }
        public int TotalAllShopsCount { get; set; }
        public bool NoDiscount { get; set; }
        public DateTime LastComingDate { get; set; }
        public bool IsVisible { get; set; }
        public string ShopName { get; set; }

        public JToken ToJson()
        {
            return JToken.FromObject(this);
        }

        public static Product FromJson(JToken json)
        {
            return json.ToObject<Product>();
        }

        public string ToFullName()
        {
            return Title + ",\u00A0" + Model + ",\u00A0" + Size + ",\u00A0" + Color;
        }
    }

    public class SoftKey
    {
        public string Key { get; set; }
        public string Email { get; set; }
        public DateTime ExpireDate { get; set; }
        public DateTime CreateDate { get; set; }
        public string Note { get; set; }
        public string AdminLogin { get; set; }
        public string AdminPassword { get; set; }
        public bool IsTrial { get; set; }
        public long RestSeconds { get; set; }

        /// <summary>
        /// ToObject fills the properties by name from the JSON; this type defines no ToJson
        /// counterpart.
        /// </summary>
        public static SoftKey FromJson(JToken json)
        {
            return json.ToObject<SoftKey>();
        }
    }
}
