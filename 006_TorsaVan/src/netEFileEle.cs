namespace TorsaVan
{
    /// <summary>
    /// The form-type key of a 1099 form as Main_1099 stores it (see DataUtilities.formTypeKey).
    /// </summary>
    static class netEFileEle
    {
        public enum form_1099_type
        {
            eform1099S,
            eform1099SA
        }

        public static string get1099FormTypeNumber(form_1099_type formType)
        {
            return DataUtilities.formTypeKey(formType.ToString().Substring("eform".Length));
        }
    }
}
