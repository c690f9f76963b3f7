// Stand-in for the string-hiding helpers StringResources.StringTable, .StringDecoder and .Decoder (the e-file builder's StringLookup and XmlStringTable are in TorsaVan.cs), which are not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace StringResources
{
    public static class StringTable
    {
        public static string GetString(int key) => key.ToString();
    }

    public static class StringDecoder
    {
        public static string GetString(int key) => key.ToString();
    }

    public static class Decoder
    {
        public static string GetString(int key) => key.ToString();
    }
}
