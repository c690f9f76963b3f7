// Stand-in for the string-hiding helper EncodedStrings (and EncodedStrings.StringTable, EncodedStrings.StringDecoder), which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class EncodedStrings
{
    public static string GetString(int key) => key.ToString();
    public static class StringTable
    {
        public static string GetString(int key) => key.ToString();
    }
    public static class StringDecoder
    {
        public static string Get(int key) => key.ToString();
    }
}
