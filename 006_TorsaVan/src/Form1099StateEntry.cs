/*
 * Holds one state entry of a 1099 record as strings: state code and ID, withheld tax, income and
 * distribution amounts, plus a base local slot and two numbered local slots with their own names.
 * Each processor constructor creates an empty list of these.
 */
namespace TorsaVan
{
    class Form1099StateEntry
    {
        public string DetailStateAbbreviationCd;
        public string DetailStateidNum;
        public string DetailStateTaxWithheldAmt;
        public string DetailStateIncomeAmt;
        public string DetailStateDistributionAmt;
        public string DetailStateLocalTaxWithheldAmt;
        public string DetailStateLocalIncomeAmt;
        public string DetailStateLocalityNum;
        public string DetailStateLocalStateAbbreviationCd;
        public string DetailStateLocalStateDistributionAmt;
        public string DetailStateSpecialDataEntriesTxt;
        public string DetailStateLocalTaxWithheldAmt1;
        public string DetailStateLocalIncomeAmt1;
        public string DetailStateLocalName1;
        public string DetailStateLocalStateDistributionAmt1;
        public string DetailStateLocalTaxWithheldAmt2;
        public string DetailStateLocalIncomeAmt2;
        public string DetailStateLocalName2;
        public string DetailStateLocalStateDistributionAmt2;
    }
}
