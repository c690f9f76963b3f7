// Stand-in for ComponentOne namespaces of the PDF, preview and report products (not available
// here) that C# `using` lines name but whose types nothing calls: an internal marker type makes
// each namespace exist.
namespace C1.C1Pdf.Export { internal interface INamespace { } }

namespace C1.C1Preview.Export { internal interface INamespace { } }

namespace C1.C1Report.Design { internal interface INamespace { } }

namespace C1.Win.C1Report { internal interface INamespace { } }

namespace C1.Win.C1Pdf { internal interface INamespace { } }

namespace C1Reports { internal interface INamespace { } }
