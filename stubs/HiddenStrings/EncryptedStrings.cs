// Stand-in for the string-hiding helper EncryptedStrings.Get, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class EncryptedStrings
{
    public static string Get(int key) => key.ToString();
}
