namespace InventoryControl.Entities
{
    /// <summary>
    /// A client's discount in a shop: a percentage or a fixed amount in a currency.
    /// </summary>
    public class Discount
    {
        public string ClientID { get; set; }
        public string ClientName { get; set; }
        public decimal Value { get; set; }
        public DiscountType Type { get; set; }

        /// <summary>
        /// The unit as the discount editor's type combo shows it: "%", "грн", "руб" or "$".
        /// </summary>
        public string TypeString
        {
            get
            {
                switch (Type)
                {
                    case DiscountType.UAH: return "грн";
                    case DiscountType.RUB: return "руб";
                    case DiscountType.USD: return "$";
                    default: return "%";
                }
            }
        }

        public override string ToString()
        {
            return Value.ToString("0.##") + " " + TypeString;
        }
    }
}
