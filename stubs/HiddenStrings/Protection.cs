// Stand-in for the string-hiding helper Protection.StringTable.Decode, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace Protection
{
    public static class StringTable
    {
        public static string Decode(int key) => key.ToString();
    }
}
