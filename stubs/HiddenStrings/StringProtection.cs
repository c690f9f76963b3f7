// Stand-in for the string-hiding helpers of namespace StringProtection, which are not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace StringProtection
{
    public static class StringTable
    {
        public static string GetString(int key) => key.ToString();
        public static string DecodeString(int key) => key.ToString();
    }

    public static class StringStore
    {
        public static string GetString(int key) => key.ToString();
    }

    public static class StringDecoder
    {
        public static string Decode(int key) => key.ToString();
        public static string GetString(int key) => key.ToString();
    }
}
