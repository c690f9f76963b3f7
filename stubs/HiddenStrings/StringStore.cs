// Stand-in for the string-hiding helper StringStore (and StringStore.StringTable, StringStore.TextTable), which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class StringStore
{
    public static string Decode(int key) => key.ToString();
    public static class StringTable
    {
        public static string GetString(int key) => key.ToString();
    }
    public static class TextTable
    {
        public static string GetText(int key) => key.ToString();
    }
}
