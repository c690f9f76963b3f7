// Stand-in for the hidden string tables the e-file builder (006) reads its labels, messages, file
// patterns and element names from (StringTable.LabelStrings, StringResources.StringLookup,
// StringResources.XmlStringTable). The tables are not part of the code; each lookup returns its
// key as text, for example eHJNYN113(113) gives "113". Nothing is decoded.

public static partial class StringTable
{
    public static class LabelStrings
    {
        public static string eHJNYN113(int key)
        {
            return key.ToString();
        }

        public static string GetString(int key)
        {
            return key.ToString();
        }
    }
}

namespace StringResources
{
    public static class StringLookup
    {
        public static string eHJNYN113(int key)
        {
            return key.ToString();
        }

        public static string GetString(int key)
        {
            return key.ToString();
        }
    }

    public static class XmlStringTable
    {
        public static string GetString(int key)
        {
            return key.ToString();
        }
    }
}
