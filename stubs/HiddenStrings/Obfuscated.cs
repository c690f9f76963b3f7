// Stand-in for the string-hiding helper Obfuscated.StringPool.GetString, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace Obfuscated
{
    public static class StringPool
    {
        public static string GetString(int key) => key.ToString();
    }
}
