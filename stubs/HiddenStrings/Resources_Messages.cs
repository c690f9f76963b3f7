// Stand-in for the string-hiding helper Resources_Messages.eText, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class Resources_Messages
{
    public static string eText(int key) => key.ToString();
}
