/*
 * Holds application-wide static state for the admin side: the shop list, a printer user and the
 * open admin dashboard window.
 */
using InventoryControl.Entities;
using InventoryControl.Tools.Admin;
using System.Collections.Generic;

namespace InventoryControl.Dashboards
{
    public static class Admin
    {
        public static List<Shop> Shops { get; set; }
        public static User PrinterUser { get; set; }
        public static AdminDashboardWindow DashboardWindow { get; set; }
    }
}
