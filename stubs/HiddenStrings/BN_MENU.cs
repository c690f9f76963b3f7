// Stand-in for the string-hiding helper BN_MENU.en_Log.Fu_GetLabel, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
namespace BN_MENU
{
    public static class en_Log
    {
        public static string Fu_GetLabel(int key) => key.ToString();
    }
}
