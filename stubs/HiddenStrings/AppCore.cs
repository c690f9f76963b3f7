// Stand-in for the string-hiding helper AppCore.NativeLoader.ResolveStringById, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace AppCore
{
    public static class NativeLoader
    {
        public static string ResolveStringById(int key) => key.ToString();
    }
}
