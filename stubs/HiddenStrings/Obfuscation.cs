// Stand-in for the string-hiding helpers of namespace Obfuscation, which are not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace Obfuscation
{
    public static class StringResolver
    {
        public static string Resolve(int key) => key.ToString();
    }

    public static class StringTable
    {
        public static string GetString(int key) => key.ToString();
    }

    public static class StringDecoder
    {
        public static string Decode(int key) => key.ToString();
    }
}
