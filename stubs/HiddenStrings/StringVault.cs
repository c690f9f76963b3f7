// Stand-in for the string-hiding helper StringVault.Strings.Lookup, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace StringVault
{
    public static class Strings
    {
        public static string Lookup(int key) => key.ToString();
    }
}
