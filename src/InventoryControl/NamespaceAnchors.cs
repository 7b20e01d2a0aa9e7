// Namespaces that files of this project import with a using line but take nothing from yet.
// Each needs one type to exist; nothing refers to these types.
namespace InventoryControl.Loggings { internal static class NamespaceAnchor { } }
namespace InventoryControl.ServiceReference { internal static class NamespaceAnchor { } }
namespace InventoryControl.Swings { internal static class NamespaceAnchor { } }
namespace InventoryControl.One { internal static class NamespaceAnchor { } }
namespace InventoryControl.SellerUserSettings { internal static class NamespaceAnchor { } }
namespace InventoryControl.Server.Files { internal static class NamespaceAnchor { } }
