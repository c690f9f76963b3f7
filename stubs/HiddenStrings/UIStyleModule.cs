// Stand-in for the string-hiding helper UIStyleModule.TextResources.GetText, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace UIStyleModule
{
    public static class TextResources
    {
        public static string GetText(int key) => key.ToString();
    }
}
