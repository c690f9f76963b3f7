/*
 * Turns stored 1099 records of form type "Q" into the string values of a 1099-Q filing.
 * Process1099Q loads a company's records for a tax year. Process1099QTotalGrp with a list sums
 * amounts across records. The per-record overloads convert one record's amounts through
 * FormValidator and add any problems it reports to a caller-owned error list. Every Process method
 * builds and returns a new Form1099QData. A local named data hides the instance field, so the
 * field built in the constructor is not changed by these methods.
 */
namespace TorsaVan
{
    using WELSANOR;
    using System.Collections.Generic;
    using System.Linq;

    internal class Form1099QProcessor
    {
        public Form1099QData data;
        public GenericFormData genData;

        public List<Form1099StateEntry> state_list;
        private MainSecurityManager amdDal;
        private PublicVariables pb;
        private DataUtilities dU;
        private FormValidator validator;

        /// <summary>
        /// Creates every helper up front, so an instance is ready for any Process call without
        /// further setup.
        /// </summary>
        public Form1099QProcessor()
        {
            data = new Form1099QData();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }

        public List<Main1099> Process1099Q(string companyID, string taxYr)
        {
            List<Main1099> _1099list = new List<Main1099>();
            // Passes the literal "Q" as the form type, so only 1099-Q records for this company and
            // year come back.
            _1099list = dU.populate1099byFrmType(companyID, @"Q", taxYr);

            return _1099list;
        }

        /// <summary>
        /// Sums Field1, Field2 and Field3 over all records into the three total strings, leaving
        /// the detail fields null.
        /// </summary>
        public Form1099QData Process1099QTotalGrp(List<Main1099> _1099List)
        {
            Form1099QData data = new Form1099QData();

            // A value that fails decimal.TryParse, including null or empty, counts as 0, so bad
            // input is skipped without an error. For example, "100.50", "abc" and "" give 100.50 +
            // 0 + 0, written as "100.50". An empty list sums to 0, giving "0". Parsing and
            // ToString both use the current culture.
            data.e1099Q_TotalGrossDistributionAmt = _1099List.Select(i => decimal.TryParse(i.Field1, out decimal val) ? val : 0).Sum().ToString();
            data.e1099Q_TotalEarningsAmt = _1099List.Select(i => decimal.TryParse(i.Field2, out decimal val) ? val : 0).Sum().ToString();
            data.e1099Q_TotalBasisAmt = _1099List.Select(i => decimal.TryParse(i.Field3, out decimal val) ? val : 0).Sum().ToString();

            return data;
        }

        /// <summary>
        /// Fills only the detail group for one record, leaving the total fields null. The companyID
        /// and errorlist are handed to each validator call, so problems with any of the three
        /// amounts build up in the same list.
        /// </summary>
        public Form1099QData Process1099QDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099QData data = new Form1099QData();

            // Field1 is the gross distribution, Field2 the earnings and Field3 the basis, matching
            // the totals method above. The three fields are converted in that order, so any errors
            // they produce are added to errorlist in that order.
            data.e1099Q_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            data.e1099Q_EarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            data.e1099Q_DetailBasisAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            // Only an exact empty string takes the first branch; a null field is not equal to
            // string.Empty and takes the else branch.
            if (current1099.Field4 == string.Empty)
            {
                data.e1099Q_DetailTrusteeToTrusteeTransferInd = @"IRS Use Only";
            }
            else
            {
                data.e1099Q_DetailTrusteeToTrusteeTransferInd = @"IRS Use Only";
            }
            // The indicators are not read in field order: Field9 drives the Roth IRA transfer
            // indicator, while Field5 to Field8 drive the next four.
            if (current1099.Field9 == string.Empty)
            {
                data.e1099Q_DetailQTPToRothIRATransferInd = @"IRS Use Only";
            }
            else
            {
                data.e1099Q_DetailQTPToRothIRATransferInd = @"IRS Use Only";
            }
            if (current1099.Field5 == string.Empty)
            {
                data.e1099Q_DetailDistriFromPrivateQTPInd = @"IRS Use Only";
            }
            else
            {
                data.e1099Q_DetailDistriFromPrivateQTPInd = @"IRS Use Only";
            }
            if (current1099.Field6 == string.Empty)
            {
                data.e1099Q_DetailDistriFromStateQTPInd = @"IRS Use Only";
            }
            else
            {
                data.e1099Q_DetailDistriFromStateQTPInd = @"IRS Use Only";
            }
            if (current1099.Field7 == string.Empty)
            {
                data.e1099Q_DetailDistriFromCoverdellESAInd = @"IRS Use Only";
            }
            else
            {
                data.e1099Q_DetailDistriFromCoverdellESAInd = @"IRS Use Only";
            }
            if (current1099.Field8 == string.Empty)
            {
                data.e1099Q_DetailNotDesignatedBeneficiaryInd = @"IRS Use Only";
            }
            else
            {
                data.e1099Q_DetailNotDesignatedBeneficiaryInd = @"IRS Use Only";
            }
            return data;
        }

        /// <summary>
        /// Per-record version of the totals, used when a single record's own amounts fill the total
        /// group.
        /// </summary>
        public Form1099QData Process1099QTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099QData data = new Form1099QData();
            // If either flag is set, all three totals get the literal text and the validator is
            // never called, so this record adds nothing to errorlist.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099Q_TotalGrossDistributionAmt = @"IRS Use Only";
                data.e1099Q_TotalEarningsAmt = @"IRS Use Only";
                data.e1099Q_TotalBasisAmt = @"IRS Use Only";
            }
            else
            {
                // Uses the same Field1 to Field3 mapping and validator path as the detail amounts,
                // so a record's totals and details are built the same way.
                data.e1099Q_TotalGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1099Q_TotalEarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099Q_TotalBasisAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            }
            return data;
        }

        /// <summary>
        /// Extends the earlier detail overload with the two incorrect-filing flags. When neither
        /// flag is set, the result matches that overload field for field.
        /// </summary>
        public Form1099QData Process1099QDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099QData data = new Form1099QData();

            // With either flag set, every amount and indicator gets the literal text and no record
            // field is read, so a record with null fields does not reach the validator.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099Q_DetailGrossDistributionAmt = "IRS Use Only";
                data.e1099Q_EarningsAmt = "IRS Use Only";
                data.e1099Q_DetailBasisAmt = "IRS Use Only";
                data.e1099Q_DetailTrusteeToTrusteeTransferInd = @"IRS Use Only";
                data.e1099Q_DetailQTPToRothIRATransferInd = @"IRS Use Only";
                data.e1099Q_DetailDistriFromPrivateQTPInd = @"IRS Use Only";
                data.e1099Q_DetailDistriFromStateQTPInd = @"IRS Use Only";
                data.e1099Q_DetailDistriFromCoverdellESAInd = @"IRS Use Only";
                data.e1099Q_DetailNotDesignatedBeneficiaryInd = @"IRS Use Only";
            }
            else
            {
                // Same field-to-amount mapping as the overload without flags. Keep the two in step
                // if the mapping changes.
                data.e1099Q_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1099Q_EarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099Q_DetailBasisAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);

                if (current1099.Field4 == string.Empty)
                {
                    data.e1099Q_DetailTrusteeToTrusteeTransferInd = @"IRS Use Only";
                }
                else
                {
                    data.e1099Q_DetailTrusteeToTrusteeTransferInd = @"IRS Use Only";
                }
                // Field9 again feeds the Roth IRA indicator, as in the overload without flags.
                if (current1099.Field9 == string.Empty)
                {
                    data.e1099Q_DetailQTPToRothIRATransferInd = @"IRS Use Only";
                }
                else
                {
                    data.e1099Q_DetailQTPToRothIRATransferInd = @"IRS Use Only";
                }
                if (current1099.Field5 == string.Empty)
                {
                    data.e1099Q_DetailDistriFromPrivateQTPInd = @"IRS Use Only";
                }
                else
                {
                    data.e1099Q_DetailDistriFromPrivateQTPInd = @"IRS Use Only";
                }
                if (current1099.Field6 == string.Empty)
                {
                    data.e1099Q_DetailDistriFromStateQTPInd = @"IRS Use Only";
                }
                else
                {
                    data.e1099Q_DetailDistriFromStateQTPInd = @"IRS Use Only";
                }
                if (current1099.Field7 == string.Empty)
                {
                    data.e1099Q_DetailDistriFromCoverdellESAInd = @"IRS Use Only";
                }
                else
                {
                    data.e1099Q_DetailDistriFromCoverdellESAInd = @"IRS Use Only";
                }
                if (current1099.Field8 == string.Empty)
                {
                    data.e1099Q_DetailNotDesignatedBeneficiaryInd = @"IRS Use Only";
                }
                else
                {
                    data.e1099Q_DetailNotDesignatedBeneficiaryInd = @"IRS Use Only";
                }
            }
            return data;
        }
    }

    /// <summary>
    /// Holds a 1099-Q result as strings only. The Total fields are filled by the totals methods and
    /// the Detail fields by the detail methods. Since each method returns a new instance, the group
    /// a method does not fill stays null.
    /// </summary>
    internal class Form1099QData
    {
        /// <summary>
        /// Holds either a summed decimal written as a string or the literal "IRS Use Only", so a
        /// consumer cannot assume the value is numeric.
        /// </summary>
        public string e1099Q_TotalGrossDistributionAmt;
        public string e1099Q_TotalEarningsAmt;
        public string e1099Q_TotalBasisAmt;

        public string e1099Q_DetailGrossDistributionAmt;
        public string e1099Q_EarningsAmt;
        public string e1099Q_DetailBasisAmt;
        /// <summary>
        /// Each indicator field holds text rather than a bool, so it can carry the same literal as
        /// the amount fields.
        /// </summary>
        public string e1099Q_DetailTrusteeToTrusteeTransferInd;
        public string e1099Q_DetailQTPToRothIRATransferInd;
        public string e1099Q_DetailDistriFromPrivateQTPInd;
        public string e1099Q_DetailDistriFromStateQTPInd;
        public string e1099Q_DetailDistriFromCoverdellESAInd;
        public string e1099Q_DetailNotDesignatedBeneficiaryInd;
        /// <summary>
        /// No Process method shown assigns this field, so it stays null unless set elsewhere.
        /// </summary>
        public string e1099Q_DetailForm1099QDistributionCd;
    }
}
