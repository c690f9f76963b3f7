/*
 * A plain mutable record in which every public property reads and writes exactly one private
 * field, with no validation, conversion or side effects, so any value a caller sets comes back
 * unchanged and an instance carries no behaviour of its own.
 */
namespace TorsaVan
{
    /// <summary>
    /// With no access modifier, this top-level class is internal, so only code in the same assembly
    /// can use it.
    /// </summary>
    class Pretaxded
    {
        /// <summary>
        /// ID and NumID are stored independently, and nothing here keeps them consistent with each
        /// other.
        /// </summary>
        string p_ID;
        int p_NumID;
        string p_Desc;
        /// <summary>
        /// These ints accept any value with no range check, and both stay 0 until set.
        /// </summary>
        int p_TaxType;
        int p_TaxMethod;
        /// <summary>
        /// Every flag from here to p_WC starts as false on a new instance.
        /// </summary>
        bool p_FWT;
        bool p_FICA;
        bool p_FUTA;
        bool p_MED;
        bool p_SWT;
        bool p_SUI;
        bool p_SDI;
        bool p_Local;
        bool p_OLocal;
        bool p_EFICA;
        bool p_EMED;
        bool p_WC;
        /// <summary>
        /// The three string fields, like p_ID and p_Desc, stay null until assigned.
        /// </summary>
        string p_W2Field1;
        string p_W2Field2;
        string p_W2Field3;
        /// <summary>
        /// Debit and Credit are doubles while Limit is a decimal, so arithmetic or comparison
        /// between them needs an explicit cast in C#.
        /// </summary>
        double p_Debit;
        double p_Credit;
        bool p_AllowChange;
        decimal p_Limit;

        /// <summary>
        /// The setter stores null or empty strings as given.
        /// </summary>
        public string ID
        {
            get { return p_ID; }
            set { p_ID = value; }
        }
        public int NumID
        {
            get { return p_NumID; }
            set { p_NumID = value; }
        }
        public string Desc
        {
            get { return p_Desc; }
            set { p_Desc = value; }
        }

        public int TaxType
        {
            get { return p_TaxType; }
            set { p_TaxType = value; }
        }

        public int TaxMethod
        {
            get { return p_TaxMethod; }
            set { p_TaxMethod = value; }
        }

        public bool FWT
        {
            get { return p_FWT; }
            set { p_FWT = value; }
        }

        public bool FICA
        {
            get { return p_FICA; }
            set { p_FICA = value; }
        }

        public bool FUTA
        {
            get { return p_FUTA; }
            set { p_FUTA = value; }
        }

        public bool MED
        {
            get { return p_MED; }
            set { p_MED = value; }
        }

        public bool SWT
        {
            get { return p_SWT; }
            set { p_SWT = value; }
        }

        public bool SUI
        {
            get { return p_SUI; }
            set { p_SUI = value; }
        }

        public bool SDI
        {
            get { return p_SDI; }
            set { p_SDI = value; }
        }
        public bool Local
        {
            get { return p_Local; }
            set { p_Local = value; }
        }
        public bool OLocal
        {
            get { return p_OLocal; }
            set { p_OLocal = value; }
        }
        public bool EFICA
        {
            get { return p_EFICA; }
            set { p_EFICA = value; }
        }
        public bool EMED
        {
            get { return p_EMED; }
            set { p_EMED = value; }
        }
        public bool WC
        {
            get { return p_WC; }
            set { p_WC = value; }
        }
        public string W2Field1
        {
            get { return p_W2Field1; }
            set { p_W2Field1 = value; }
        }
        public string W2Field2
        {
            get { return p_W2Field2; }
            set { p_W2Field2 = value; }
        }
        public string W2Field3
        {
            get { return p_W2Field3; }
            set { p_W2Field3 = value; }
        }
        public double Debit
        {
            get { return p_Debit; }
            set { p_Debit = value; }
        }

        public double Credit
        {
            get { return p_Credit; }
            set { p_Credit = value; }
        }

        /// <summary>
        /// This flag is only stored here and changes nothing in this class.
        /// </summary>
        public bool AllowChange
        {
            get { return p_AllowChange; }
            set { p_AllowChange = value; }
        }
        /// <summary>
        /// Limit defaults to 0m, and negative values are accepted unchanged.
        /// </summary>
        public decimal Limit
        {
            get { return p_Limit; }
            set { p_Limit = value; }
        }
    }
}
