/*
 * Lists how a discount is expressed: as a percentage or in a currency.
 */
namespace InventoryControl.Entities
{
	public enum DiscountType
	{
		Percent,
		UAH,
		RUB,
		USD
	}
}
