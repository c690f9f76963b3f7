// Stand-in for the string-hiding helper StringPool.Decoder.Lookup, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class StringPool
{
    public static class Decoder
    {
        public static string Lookup(int key) => key.ToString();
    }
}
