/*
 * Holds process-wide static values, including modifier-key flags set by dashboard key handlers.
 */
using InventoryControl.Entities;

namespace InventoryControl.Dashboards
{
	public static class General
	{
		public static string Currency;

		public static string AppKey;
		public static bool ShiftKeyPressed;
		public static bool CtrlKeyPressed;
	}
}
