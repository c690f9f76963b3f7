// Stand-in for the string-hiding helper StringDecoder.Decode, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class StringDecoder
{
    public static string Decode(int key) => key.ToString();
    public static string Decode(long key) => key.ToString();
}
