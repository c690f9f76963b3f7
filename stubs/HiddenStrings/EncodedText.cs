// Stand-in for the string-hiding helpers of namespace EncodedText, which are not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace EncodedText
{
    public static class TextTable
    {
        public static string GetText(int key) => key.ToString();
        public static string Decode(int key) => key.ToString();
    }

    public static class TextStore
    {
        public static string Decode(int key) => key.ToString();
    }
}
