// Stand-in for the string-hiding helper StringsFromCode.Strings.GetString, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace StringsFromCode
{
    public static class Strings
    {
        public static string GetString(int key) => key.ToString();
    }
}
