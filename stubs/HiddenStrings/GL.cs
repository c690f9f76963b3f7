// Stand-in for the string-hiding holder PublicVariables of the General Ledger's (004) old budget report, which is
// not in the repo: each nested holder's Return() gives the holder's own key as text and decodes nothing.
namespace WindowsApplication_GL.Presentation_Layer
{
    public static class PublicVariables
    {
        public static class _ModMonthsOfYear { public static string Return() => "_ModMonthsOfYear"; }
        public static class _ModMonthsOfYear8 { public static string Return() => "_ModMonthsOfYear8"; }
        public static class _ModMonthsOfYear14 { public static string Return() => "_ModMonthsOfYear14"; }
        public static class _ModMonthsOfYear22 { public static string Return() => "_ModMonthsOfYear22"; }
        public static class _ModMonthsOfYear30 { public static string Return() => "_ModMonthsOfYear30"; }
        public static class _ModMonthsOfYear36 { public static string Return() => "_ModMonthsOfYear36"; }
        public static class _ModMonthsOfYear42 { public static string Return() => "_ModMonthsOfYear42"; }
        public static class _ModMonthsOfYear46 { public static string Return() => "_ModMonthsOfYear46"; }
        public static class _ModMonthsOfYear53 { public static string Return() => "_ModMonthsOfYear53"; }
        public static class _ModMonthsOfYear62 { public static string Return() => "_ModMonthsOfYear62"; }
        public static class _ModMonthsOfYear70 { public static string Return() => "_ModMonthsOfYear70"; }
        public static class _ModMonthsOfYear78 { public static string Return() => "_ModMonthsOfYear78"; }
        public static class _ModMonthsOfYear84 { public static string Return() => "_ModMonthsOfYear84"; }
        public static class _ModMonthsOfYear90 { public static string Return() => "_ModMonthsOfYear90"; }
        public static class _ModMonthsOfYear99 { public static string Return() => "_ModMonthsOfYear99"; }
        public static class _ModMonthsOfYear108 { public static string Return() => "_ModMonthsOfYear108"; }
        public static class _ModMonthsOfYear116 { public static string Return() => "_ModMonthsOfYear116"; }
        public static class _ModMonthsOfYear123 { public static string Return() => "_ModMonthsOfYear123"; }
        public static class _ModMonthsOfYear130 { public static string Return() => "_ModMonthsOfYear130"; }
        public static class _ModMonthsOfYear138 { public static string Return() => "_ModMonthsOfYear138"; }
        public static class _ModMonthsOfYear147 { public static string Return() => "_ModMonthsOfYear147"; }
        public static class _ModMonthsOfYear157 { public static string Return() => "_ModMonthsOfYear157"; }
        public static class _ModMonthsOfYear164 { public static string Return() => "_ModMonthsOfYear164"; }
        public static class _ModMonthsOfYear171 { public static string Return() => "_ModMonthsOfYear171"; }
        public static class _ModTalritorVariable { public static string Return() => "_ModTalritorVariable"; }
        public static class _ModTalritorVariable3 { public static string Return() => "_ModTalritorVariable3"; }
        public static class _ModTalritorVariable4 { public static string Return() => "_ModTalritorVariable4"; }
        public static class _ModTalritorVariable5 { public static string Return() => "_ModTalritorVariable5"; }
        public static class _ModTalritorVariable6 { public static string Return() => "_ModTalritorVariable6"; }
        public static class _ModTalritorVariable7 { public static string Return() => "_ModTalritorVariable7"; }
        public static class _ModTalritorVariable8 { public static string Return() => "_ModTalritorVariable8"; }
        public static class _ModTalritorVariable9 { public static string Return() => "_ModTalritorVariable9"; }
        public static class _ModTalritorVariable10 { public static string Return() => "_ModTalritorVariable10"; }
        public static class _ModTalritorVariable11 { public static string Return() => "_ModTalritorVariable11"; }
        public static class _ModTalritorVariable12 { public static string Return() => "_ModTalritorVariable12"; }
        public static class _ModTalritorVariable13 { public static string Return() => "_ModTalritorVariable13"; }
        public static class _ModTalritorVariable14 { public static string Return() => "_ModTalritorVariable14"; }
        public static class _ModTalritorVariable15 { public static string Return() => "_ModTalritorVariable15"; }
        public static class _ModTalritorVariable16 { public static string Return() => "_ModTalritorVariable16"; }
        public static class _ModTalritorVariable17 { public static string Return() => "_ModTalritorVariable17"; }
        public static class _ModTalritorVariable18 { public static string Return() => "_ModTalritorVariable18"; }
        public static class _ModTalritorVariable19 { public static string Return() => "_ModTalritorVariable19"; }
        public static class _ModTalritorVariable20 { public static string Return() => "_ModTalritorVariable20"; }
        public static class _ModTalritorVariable21 { public static string Return() => "_ModTalritorVariable21"; }
        public static class _ModTalritorVariable22 { public static string Return() => "_ModTalritorVariable22"; }
        public static class _ModTalritorVariable23 { public static string Return() => "_ModTalritorVariable23"; }
        public static class _ModTalritorVariable24 { public static string Return() => "_ModTalritorVariable24"; }
        public static class _ModTalritorVariable25 { public static string Return() => "_ModTalritorVariable25"; }
        public static class _ModTalritorVariable26 { public static string Return() => "_ModTalritorVariable26"; }
        public static class _ModTalritorVariable27 { public static string Return() => "_ModTalritorVariable27"; }
        public static class _ModTalritorVariable28 { public static string Return() => "_ModTalritorVariable28"; }
        public static class _ModTalritorVariable29 { public static string Return() => "_ModTalritorVariable29"; }
        public static class _ModTalritorVariable30 { public static string Return() => "_ModTalritorVariable30"; }
    }
}
