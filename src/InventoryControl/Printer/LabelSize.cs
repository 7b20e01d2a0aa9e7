/*
 * Gives the three label sizes explicit integer values from 0 to 2.
 */
namespace InventoryControl.Printer
{
	public enum LabelSize
	{
		Small = 0,
		Middle = 1,
		Big = 2
	}
}
