// Stand-in for the string-hiding helper AME_Language.RStr, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class AME_Language
{
    public static string RStr(int key) => key.ToString();
}
