// Stand-in for the string-hiding helper JJD_MM2126_N1.Lng.Locale.GetResourceString, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace JJD_MM2126_N1.Lng
{
    public static class Locale
    {
        public static string GetResourceString(int key) => key.ToString();
    }
}
