// Stand-in for the string-hiding helper WELSANOR.API.GetResString, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace WELSANOR
{
    public static class API
    {
        public static string GetResString(int key) => key.ToString();
    }
}
