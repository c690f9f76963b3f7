// Stand-in for ComponentOne namespaces (not available here) that C# `using` lines name but whose
// types nothing calls (C1.C1Zip, C1.Win.C1Menu): an internal marker type makes each namespace exist.
namespace C1.C1Zip { internal interface INamespace { } }

namespace C1.Win.C1Menu { internal interface INamespace { } }
