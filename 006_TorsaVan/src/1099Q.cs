/*
 * Turns generic Main1099 rows into the values of a 1099-Q return. Process1099Q loads the rows for
 * a company and tax year. One Process1099QTotalGrp overload sums the three amount fields across a
 * list of rows. The correction overload instead takes one row's validated amounts as the totals.
 * Process1099QDetails turns one row into detail amounts and "1"/"" indicators, passing errorlist
 * by ref into the shared validator so problems from many rows collect in one list. Every method
 * returns a new Form1099QRecord and leaves the processor's own public fields as they were.
 */
using System.Collections.Generic;
using System.Linq;
using WelsaNor;
using System.Data;

namespace TorsaVan
{
    class Form1099QProcessor
    {
        public Form1099QRecord data = new Form1099QRecord();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();

        MainSecurityManager amdDal = new MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        DataUtilities dU = new DataUtilities();
        /// <summary>
        /// One validator instance is used by every detail and correction call made on this
        /// processor.
        /// </summary>
        FormValidator validator = new FormValidator();

        /// <summary>
        /// Returns whatever DataUtilities.populate1099byFrmType yields for the company and tax
        /// year, with the form type fixed to "1099Q"; the list created on the first line is
        /// replaced by that result.
        /// </summary>
        public List<Main1099> Process1099Q(string companyID, string taxYr)
        {
            List<Main1099> _1099List = new List<Main1099>();

            _1099List = dU.populate1099byFrmType(companyID, "1099Q", taxYr);
            return _1099List;


        }

        /// <summary>
        /// Each total sums one field across all rows: Field1 for gross distribution, Field2 for
        /// earnings and Field3 for basis. A value that decimal.TryParse rejects, including null,
        /// counts as zero, so no error is recorded here. Example: Field1 values "100.50", "abc" and
        /// "20" give "120.50". An empty list gives "0". The sums become text through
        /// decimal.ToString with the current culture, while the other methods get their amount text
        /// from the validator.
        /// </summary>
        public Form1099QRecord Process1099QTotalGrp(List<Main1099> _1099List)
        {
            Form1099QRecord grpData = new Form1099QRecord();

            grpData.e1099Q_TotalGrossDistributionAmt = _1099List.Select(i =>
            {
                decimal val;
                return decimal.TryParse(i.Field1, out val) ? val : decimal.Zero;
            }).Sum().ToString();

            grpData.e1099Q_TotalEarningsAmt = _1099List.Select(i =>
            {
                decimal val;
                return decimal.TryParse(i.Field2, out val) ? val : decimal.Zero;
            }).Sum().ToString();

            grpData.e1099Q_TotalBasisAmt = _1099List.Select(i =>
            {
                decimal val;
                return decimal.TryParse(i.Field3, out val) ? val : decimal.Zero;
            }).Sum().ToString();

            return grpData;
        }

        /// <summary>
        /// Amounts come from validator.Get1099AmountValue, which receives the company ID and the
        /// shared errorlist, so calls for many rows can add to one list. Each indicator is "1" only
        /// when its field equals exactly "CHECKED", case-sensitive; any other value, including
        /// null, gives "". Field9 feeds the Roth IRA indicator while Field5 to Field8 feed the
        /// indicators after it, so the field numbers do not follow the record's order.
        /// </summary>
        public Form1099QRecord Process1099QDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099QRecord _data = new Form1099QRecord();

            _data.e1099Q_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            _data.e1099Q_EarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            _data.e1099Q_DetailBasisAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);

            if (current1099.Field4 == "CHECKED") { _data.e1099Q_DetailTrusteeToTrusteeTransferInd = "1"; }
            else { _data.e1099Q_DetailTrusteeToTrusteeTransferInd = ""; }

            if (current1099.Field9 == "CHECKED") { _data.e1099Q_DetailQTPToRothIRATransferInd = "1"; }
            else { _data.e1099Q_DetailQTPToRothIRATransferInd = ""; }

            if (current1099.Field5 == "CHECKED") { _data.e1099Q_DetailDistriFromPrivateQTPInd = "1"; }
            else { _data.e1099Q_DetailDistriFromPrivateQTPInd = ""; }

            if (current1099.Field6 == "CHECKED") { _data.e1099Q_DetailDistriFromStateQTPInd = "1"; }
            else { _data.e1099Q_DetailDistriFromStateQTPInd = ""; }

            if (current1099.Field7 == "CHECKED") { _data.e1099Q_DetailDistriFromCoverdellESAInd = "1"; }
            else { _data.e1099Q_DetailDistriFromCoverdellESAInd = ""; }

            if (current1099.Field8 == "CHECKED") { _data.e1099Q_DetailNotDesignatedBeneficiaryInd = "1"; }
            else { _data.e1099Q_DetailNotDesignatedBeneficiaryInd = ""; }

            return _data;
        }

        //CORRECTIONS

        public Form1099QRecord Process1099QTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099QRecord grpData = new Form1099QRecord();

            // When the filing or the recipient form is flagged incorrect, all three totals are
            // blank and the validator is never called, so errorlist gains nothing from this row.
            // Otherwise the totals are one row's validated amounts, not a sum over rows.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                grpData.e1099Q_TotalGrossDistributionAmt = "";
                grpData.e1099Q_TotalEarningsAmt = "";
                grpData.e1099Q_TotalBasisAmt = "";
            }
            else
            {
                grpData.e1099Q_TotalGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                grpData.e1099Q_TotalEarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                grpData.e1099Q_TotalBasisAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            }

            return grpData;
        }

        /// <summary>
        /// Matches the first Process1099QDetails, except that either incorrect flag blanks all
        /// three amounts and all six indicators without calling the validator. With both flags
        /// false, the output equals that overload's output for the same row.
        /// </summary>
        public Form1099QRecord Process1099QDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099QRecord _data = new Form1099QRecord();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                _data.e1099Q_DetailGrossDistributionAmt = "";
                _data.e1099Q_EarningsAmt = "";
                _data.e1099Q_DetailBasisAmt = "";

                _data.e1099Q_DetailTrusteeToTrusteeTransferInd = "";
                _data.e1099Q_DetailQTPToRothIRATransferInd = "";
                _data.e1099Q_DetailDistriFromPrivateQTPInd = "";
                _data.e1099Q_DetailDistriFromStateQTPInd = "";
                _data.e1099Q_DetailDistriFromCoverdellESAInd = "";
                _data.e1099Q_DetailNotDesignatedBeneficiaryInd = "";

            }
            else
            {
                _data.e1099Q_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                _data.e1099Q_EarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                _data.e1099Q_DetailBasisAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);


            if (current1099.Field4 == "CHECKED") { _data.e1099Q_DetailTrusteeToTrusteeTransferInd = "1"; }
                else { _data.e1099Q_DetailTrusteeToTrusteeTransferInd = ""; }

                if (current1099.Field9 == "CHECKED") { _data.e1099Q_DetailQTPToRothIRATransferInd = "1"; }
                else { _data.e1099Q_DetailQTPToRothIRATransferInd = ""; }

                if (current1099.Field5 == "CHECKED") { _data.e1099Q_DetailDistriFromPrivateQTPInd = "1"; }
                else { _data.e1099Q_DetailDistriFromPrivateQTPInd = ""; }

                if (current1099.Field6 == "CHECKED") { _data.e1099Q_DetailDistriFromStateQTPInd = "1"; }
                else { _data.e1099Q_DetailDistriFromStateQTPInd = ""; }

                if (current1099.Field7 == "CHECKED") { _data.e1099Q_DetailDistriFromCoverdellESAInd = "1"; }
                else { _data.e1099Q_DetailDistriFromCoverdellESAInd = ""; }

                if (current1099.Field8 == "CHECKED") { _data.e1099Q_DetailNotDesignatedBeneficiaryInd = "1"; }
                else { _data.e1099Q_DetailNotDesignatedBeneficiaryInd = ""; }

            }

            return _data;
        }

    }




    /// <summary>
    /// Holds every value as a string: amounts keep the text their producer gave, and indicators
    /// hold "1" or "". Group methods fill only the Total fields and detail methods only the Detail
    /// fields, so each record the processor builds carries just one of the two sets.
    /// </summary>
    class Form1099QRecord
    {
        public string e1099Q_TotalGrossDistributionAmt;
        public string e1099Q_TotalEarningsAmt;
        public string e1099Q_TotalBasisAmt;

        public string e1099Q_DetailGrossDistributionAmt;
        public string e1099Q_EarningsAmt;
        public string e1099Q_DetailBasisAmt;

        public string e1099Q_DetailTrusteeToTrusteeTransferInd;
        public string e1099Q_DetailQTPToRothIRATransferInd;
        public string e1099Q_DetailDistriFromPrivateQTPInd;
        public string e1099Q_DetailDistriFromStateQTPInd;
        public string e1099Q_DetailDistriFromCoverdellESAInd;
        public string e1099Q_DetailNotDesignatedBeneficiaryInd;

        public string e1099Q_DetailForm1099QDistributionCd;

    }
}
