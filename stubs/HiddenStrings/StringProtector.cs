// Stand-in for the string-hiding helper StringProtector.GetText, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class StringProtector
{
    public static string GetText(int key) => key.ToString();
}
