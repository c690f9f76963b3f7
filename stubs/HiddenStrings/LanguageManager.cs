// Stand-in for the string-hiding helper LanguageManager.GetString, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class LanguageManager
{
    public static string GetString(int key) => key.ToString();
}
