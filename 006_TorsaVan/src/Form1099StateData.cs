/*
 * One state entry for a 1099 record, all as strings: state code, state ID, withheld, income and
 * distribution amounts, two numbered sets of local values, and special data entries text.
 * Form1099SAProcessor keeps a list of these in state_list.
 */
using WELSANOR;
using System;
using System.Data.Linq;

namespace TorsaVan
{
    class Form1099StateData
    { 
        public String DetailStateAbbreviationCd;
        public String DetailStateidNum;
        public String DetailStateTaxWithheldAmt;
        public String DetailStateIncomeAmt;
        public String DetailStateDistributionAmt;
        public String DetailStateLocalTaxWithheldAmt1;
        public String DetailStateLocalIncomeAmt1;
        public String DetailStateLocalName1;
        public String DetailStateLocalStateDistributionAmt1;
        public String DetailStateLocalTaxWithheldAmt2;
        public String DetailStateLocalIncomeAmt2;
        public String DetailStateLocalName2;
        public String DetailStateLocalStateDistributionAmt2;
        public string DetailStateSpecialDataEntriesTxt;
    }
}
