// Stand-ins for the string-hiding helpers that only the payroll part (005) calls and that are not in
// the repo: ProtectedStrings.Store/StringStore/StringTable, MSG.StringTable and the character table
// LibraryCode. Each returns its key as text ("113" for 113, "E5" for LibraryCode.E5) and decodes
// nothing.
public static class ProtectedStrings
{
    public static class Store
    {
        public static string Decode(int key) => key.ToString();
    }
    public static class StringStore
    {
        public static string Lookup(int key) => key.ToString();
        public static string GetString(int key) => key.ToString();
    }
    public static class StringTable
    {
        public static string GetString(int key) => key.ToString();
    }
}

public static class MSG
{
    public static class StringTable
    {
        public static string Decode(int key) => key.ToString();
    }
}

public static class LibraryCode
{
    public const string E1 = "E1", E5 = "E5", E20 = "E20", E25 = "E25", E58 = "E58", E62 = "E62", E64 = "E64",
        E65 = "E65", E66 = "E66", E67 = "E67", E68 = "E68", E69 = "E69", E70 = "E70", E72 = "E72", E73 = "E73",
        E74 = "E74", E75 = "E75", E76 = "E76", E77 = "E77", E78 = "E78", E79 = "E79", E80 = "E80", E81 = "E81",
        E82 = "E82", E83 = "E83", E84 = "E84", E85 = "E85";
}

