/*
 * Lists the tabs of a seller dashboard, starting with a None value.
 */
namespace InventoryControl.Dashboards
{
	public enum SellerDashboardTabs
	{
		None,
		Sklad,
		Kassa,
		Returns,
		Decomissions,
		Prihod,
		Inventarization,
		Report
	}
}
