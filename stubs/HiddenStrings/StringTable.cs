// Stand-in for the string-hiding helper StringTable, which is not in the repo: each call returns its key as text ("113" for 113) and decodes nothing (StringTable.LabelStrings is in TorsaVan.cs).
public static partial class StringTable
{
    public static string GetString(int key) => key.ToString();
    public static string Get(int key) => key.ToString();
    public static string GetText(int key) => key.ToString();
}
