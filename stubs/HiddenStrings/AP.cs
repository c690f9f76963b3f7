// Stand-in for the hidden string tables Accounts Payable (002) reads its texts, names and keys from
// (eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv, also used by GL, Payroll and 1099, and
// MoneyGuide_AP_DAL.GlobalConst._global.Language). The tables are not part of the code; each lookup
// returns its key as text, for example eHJNYN113(113) gives "113". Nothing is decoded.

namespace eus4fsUra60Dryv9b2
{
    public static class eSTtrkpk2xnMmkLUTv
    {
        public static string eHJNYN113(int key)
        {
            return key.ToString();
        }
    }
}

namespace MoneyGuide_AP_DAL.GlobalConst
{
    public static class _global
    {
        public static class Language
        {
            public static string eHJNYN113(int key)
            {
                return key.ToString();
            }
        }
    }
}
