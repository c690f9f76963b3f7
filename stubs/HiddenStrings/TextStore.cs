// Stand-in for the string-hiding helper TextStore.GetText, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class TextStore
{
    public static string GetText(int key) => key.ToString();
}
