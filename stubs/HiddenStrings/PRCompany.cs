// Stand-in for the string-hiding helper PRCompany.g_GetString, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class PRCompany
{
    public static string g_GetString(int key) => key.ToString();
}
