// Stand-in for the obfuscator's start-up hooks eljVCki4RCIphhpcFQ.ehFdbIBevspSFipajo.*, which are not in the repo: they do nothing.
namespace eljVCki4RCIphhpcFQ
{
    public static class ehFdbIBevspSFipajo
    {
        public static void crCe82izCYvM8() { }

        public static void wVic4jYzLH7f5() { }
    }
}
