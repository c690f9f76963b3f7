// Namespaces that the parts' using directives name. No type of theirs is used, and a namespace
// exists in an assembly only through a type, so each holds one empty internal class.
namespace WELSANOR.Data { internal static class NamespaceMember { } }
namespace WELSANOR.Bases { internal static class NamespaceMember { } }
namespace WELSANOR.Interface { internal static class NamespaceMember { } }
namespace WELSANOR.BusinessEnitities { internal static class NamespaceMember { } }
namespace WELSANOR.DataRepository { internal static class NamespaceMember { } }
namespace WELSANOR.DataSetAccountingTableAdapters { internal static class NamespaceMember { } }
namespace WELSANOR.Datasets.dsDataTableAdapters { internal static class NamespaceMember { } }
