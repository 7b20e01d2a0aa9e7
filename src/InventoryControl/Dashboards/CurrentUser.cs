namespace InventoryControl.Dashboards
{
    /// <summary>
    /// The signed-in user. Username and Password go with every client request; Role and Options
    /// ("a", "c", "p", "d" letters for the printer role) decide what the admin dashboard shows.
    /// </summary>
    public static class CurrentUser
    {
        public static string Username;
        public static string Password;
        public static string Role;
        public static string Options;
    }
}
