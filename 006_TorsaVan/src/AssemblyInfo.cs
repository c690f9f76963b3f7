using System.Runtime.CompilerServices;

[assembly: InternalsVisibleTo("TorsaVan.Tests")]
