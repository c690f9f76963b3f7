// Stand-in for the string-hiding helper SeedData.eHJNYN113, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class SeedData
{
    public static string eHJNYN113(int key) => key.ToString();
}
