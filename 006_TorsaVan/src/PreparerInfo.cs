/*
 * Holds a flat set of text values, grouped by name prefixes for a preparer, a signer and a
 * designee plus several identifier codes, as one mutable record with no logic of its own. Callers
 * fill the public properties and read them back. The constructor starts every property at an empty
 * string, so a fresh instance returns no null until a caller assigns one.
 */
namespace TorsaVan
{
    /// <summary>
    /// Declared internal, so only code in the same assembly can create or read it, and it has no
    /// base type beyond object.
    /// </summary>
    internal class PreparerInfo
    {
        /// <summary>
        /// Every property is an auto-property with a public setter and no checks, so any length,
        /// format or null is stored exactly as given.
        /// </summary>
        public string PreparerCode
        {
            get;
            set;
        }

        public string PreparerPosition
        {
            get;
            set;
        }
        public string PreparerContactName
        {
            get;
            set;
        }
        public string PreparerBusinessName
        {
            get;
            set;
        }
        public string PreparerPIN
        {
            get;
            set;
        }
        public string PreparerAddress
        {
            get;
            set;
        }
        public string PreparerCity
        {
            get;
            set;
        }
        public string PreparerZip
        {
            get;
            set;
        }
        public string PreparerState
        {
            get;
            set;
        }
        public string PreparerPhoneNumber
        {
            get;
            set;
        }
        public string PreparerFaxNumer
        {
            get;
            set;
        }
        public string PreparerEmail
        {
            get;
            set;
        }
        public string TransmitterControlCode
        {
            get;
            set;
        }

        /// <summary>
        /// Kept as text like the rest, so callers must agree among themselves on which string
        /// values mean what, because the class never interprets them.
        /// </summary>
        public string CorrectedReturn
        {
            get;
            set;
        }
        public string AgentIndicatorNumber
        {
            get;
            set;
        }
        public string Federalid
        {
            get;
            set;
        }
        /// <summary>
        /// These unprefixed properties are separate storage from the Preparer-prefixed ones, and
        /// nothing here copies or syncs values between the two groups.
        /// </summary>
        public string strName
        {
            get;
            set;
        }
        public string strPosition
        {
            get;
            set;
        }
        public string strPhoneNumber
        {
            get;
            set;
        }
        public string PIN
        {
            get;
            set;
        }
        /// <summary>
        /// The signer and designee values are likewise independent of the preparer fields, and
        /// setting one group leaves the others unchanged.
        /// </summary>
        public string signerName
        {
            get;
            set;
        }
        public string signerTitle
        {
            get;
            set;
        }
        public string signerPhone
        {
            get;
            set;
        }
        public string signerEmail
        {
            get;
            set;
        }
        public string signerSignature
        {
            get;
            set;
        }
        public string designeeName
        {
            get;
            set;
        }
        public string designeePhone
        {
            get;
            set;
        }
        public string DPIN
        {
            get;
            set;
        }
        public string EPIN
        {
            get;
            set;
        }
        public string ETIN
        {
            get;
            set;
        }
        public string EFIN
        {
            get;
            set;
        }
        
        
        /// <summary>
        /// Assigns string.Empty to all 31 properties, so a caller can concatenate, measure or
        /// compare any field without a null check. That holds only until a caller sets a property
        /// to null, because the setters accept it.
        /// </summary>
        public PreparerInfo()
        {
            PreparerCode = string.Empty;
            PreparerPosition = string.Empty;
            PreparerContactName = string.Empty;
            PreparerBusinessName = string.Empty;
            PreparerAddress = string.Empty;
            PreparerCity = string.Empty;
            PreparerZip = string.Empty;
            PreparerState = string.Empty;
            PreparerPIN = string.Empty;
            PreparerPhoneNumber = string.Empty;
            PreparerFaxNumer = string.Empty;
            PreparerEmail = string.Empty;
            TransmitterControlCode = string.Empty;
            CorrectedReturn = string.Empty;
            AgentIndicatorNumber = string.Empty;
            Federalid = string.Empty;
            strName = string.Empty;
            strPosition = string.Empty;
            strPhoneNumber = string.Empty;
            PIN = string.Empty;
            signerName = string.Empty;
            signerTitle = string.Empty;
            signerPhone = string.Empty;
            signerEmail = string.Empty;
            signerSignature = string.Empty;
            designeeName = string.Empty;
            designeePhone = string.Empty;
            DPIN = string.Empty;
            EPIN = string.Empty;
            ETIN = string.Empty;
            EFIN = string.Empty;
        }
    }
}
