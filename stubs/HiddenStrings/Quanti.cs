// Stand-in for the string-hiding helper 全体.DecodeString, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing.
public static class 全体
{
    public static string DecodeString(int key) => key.ToString();
}
