/*
 * Converts 1099-K source records into the payment-card data objects used for filing, at file,
 * state and recipient level. Process1099K loads the records for one company and tax year. The list
 * overload of Process1099KTotalGrp and Process1099K_StateTotal add those records up into totals,
 * and Process1099KDetails maps one record to its detail fields. The overloads in the correct and
 * incorrect section take a single record plus two flags: when either flag is set they emit
 * all-zero amounts, otherwise totals that describe that one record. No method keeps results on the
 * instance; what calls share is the helper objects made in the constructor and any error list the
 * caller passes by reference.
 */
using System.Collections.Generic;
using System.Linq;
using System.Xml.Xsl;
using System.Xml.Schema;
using WELSANOR;
namespace TorsaVan
{
    /// <summary>
    /// The methods hold no per-call state: each one builds a new result object from its arguments,
    /// so one instance can be reused for many records in any order.
    /// </summary>
    internal class Form1099KProcessor
    {
        #region Instances
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;
        private MainSecurityManager amdDal;
        private PublicVariables pb;
        /// <summary>
        /// Supplies the record source for Process1099K.
        /// </summary>
        private DataUtilities dU;
        /// <summary>
        /// Used by the detail and single-record methods for amount conversion (Get1099AmountValue)
        /// and phone checks, and by the state totals for the ToDec conversion; one validator serves
        /// every call on this instance.
        /// </summary>
        private FormValidator validator;
        #endregion
        #region Methods
        /// <summary>
        /// Creates each helper fresh, so two processors never share a validator or data helper, and
        /// the public fields start as empty objects rather than null.
        /// </summary>
        public Form1099KProcessor()
        {
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }
        /// <summary>
        /// Returns the records the data helper finds for this company and tax year, with the form
        /// type fixed to "1099K". The result can feed the list overload of Process1099KTotalGrp and
        /// Process1099K_StateTotal, and record by record Process1099KDetails.
        /// </summary>
        public List<Main1099> Process1099K(string companyId, string taxYr)
        {
            List<Main1099> current1099_List = new List<Main1099>();
            // The empty list made above is replaced by the helper's result, so what comes back,
            // including null or an empty list, is exactly what populate1099byFrmType returns.
            current1099_List = dU.populate1099byFrmType(companyId, "1099K", taxYr);
            
            return current1099_List;
        }
        /// <summary>
        /// Sums each amount column over all given records into file-level totals. Every column uses
        /// the same pattern: decimal.TryParse under the current culture, with blank, null or
        /// unparseable text counting as zero, then Sum, then ToString. An empty list therefore
        /// gives "0" for every total. No error list is involved here, so an unparseable amount
        /// simply adds zero.
        /// </summary>
        public PaymentCard1099Data Process1099KTotalGrp(List<Main1099> current1099)
        {
            PaymentCard1099Data k_fileLevel = new PaymentCard1099Data();
            // Worked example: Field6 values "10.50", "2.5" and "abc" parse to 10.50, 2.5 and 0.
            // Decimal addition keeps the larger scale, so the total is 13.00 and the string is
            // "13.00", written with the current culture's decimal separator. A sum beyond
            // decimal's range throws OverflowException rather than wrapping.
            k_fileLevel.e1099K_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field6, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            // Gross (Field2) and card-not-present (Field3) totals use the same tolerant parse, so
            // text that Get1099AmountValue is handed in the detail methods just adds zero here
            // when it does not parse.
            k_fileLevel.e1099K_TotalGrossAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field2, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalCardNotPresentTransAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field3, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalJanuaryAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field7, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalFebruaryAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field8, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalMarchAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field9, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalAprilAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field10, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalMayAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field11, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalJuneAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field12, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalJulyAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field13, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalAugustAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field14, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalSeptemberAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field15, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalOctoberAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field16, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalNovemberAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field17, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_fileLevel.e1099K_TotalDecemberAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field18, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            // Cash tips come from Field30, not from the column after Field18, matching the column
            // used for cash tips in every other method here.
            k_fileLevel.e1099K_TotalCashTipsAmt = current1099.Select(i => { decimal temp; return decimal.TryParse(i.Field30, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            return k_fileLevel;
        }
        /// <summary>
        /// Builds totals for one state code. A record belongs to the state when either of its two
        /// state slots, Field21 or Field24, equals the code; the string comparison is ordinal and
        /// case-sensitive, so "ny" does not match "NY".
        /// </summary>
        public PaymentCardStateData Process1099K_StateTotal(List<Main1099> _1099kList, string state)
        {
            PaymentCardStateData k_stateLvl = new PaymentCardStateData();
            // ToList evaluates the filter once, so the count and the many sums below all walk the
            // same snapshot instead of re-running the query.
            var queryByState = (from i in _1099kList
                                where i.Field21 == state || i.Field24 == state
                                select i).ToList();
            // The count is of records, not of state slots: a record whose two slots both hold this
            // state is counted once.
            k_stateLvl.e1099K_StateTotalReportedRcpntFormCnt = queryByState.Count.ToString();
            // Federal, gross, card-not-present, tips and monthly amounts are taken whole from each
            // matched record, whichever slot matched, and parsed the same tolerant way as the
            // file-level totals.
            k_stateLvl.e1099K_StateTotalFederalIncomeTaxWithheldAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field6, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            // State withholding is the only amount tied to a slot: Field19 is added for records
            // matching on Field21, and Field22 for those matching on Field24. Example: one record
            // with Field21 and Field24 both "CA" contributes ToDec(Field19) plus ToDec(Field22)
            // here, although it counts as one form above.
            k_stateLvl.e1099K_StateTotalStateTaxWithheldAmt =
                (queryByState.Where(i => i.Field21 == state).Sum(i => validator.ToDec(i.Field19)) +
                queryByState.Where(i => i.Field24 == state).Sum(i => validator.ToDec(i.Field22))).ToString();
            k_stateLvl.e1099K_StateTotalCashTipsAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field30, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalGrossAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field2, out temp) ?temp: decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalCardNotPresentTransAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field3, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalJanuaryAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field7, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalFebruaryAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field8, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalMarchAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field9, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalAprilAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field10, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalMayAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field11, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalJuneAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field12, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalJulyAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field13, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalAugustAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field14, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalSeptemberAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field15, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalOctoberAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field16, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalNovemberAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field17, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            k_stateLvl.e1099K_StateTotalDecemberAmt = queryByState.Select(i => { decimal temp; return decimal.TryParse(i.Field18, out temp) ? temp : decimal.Zero; }).Sum().ToString();
            // The state code itself is not stored on the returned object; only the count and the
            // totals are.
            return k_stateLvl;
        }
        /// <summary>
        /// Maps one record to its recipient-level detail fields for a normal filing. Checkbox
        /// columns become "1" only for an exact "X", and amounts go through
        /// validator.Get1099AmountValue, which also receives companyID and the caller's error list.
        /// Up to two state entries are built from the two state slots. The else branch of the
        /// flagged overload below performs the same mapping in the same order.
        /// </summary>
        public PaymentCard1099Data Process1099KDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            PaymentCard1099Data k_data = new PaymentCard1099Data();
                   //DETAILS
                   if (current1099.Field25 == "X") k_data.e1099K_DetailPSEInd = "1";
                   else k_data.e1099K_DetailPSEInd = "0";

                   if (current1099.Field26 == "X") k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "1";
                   else k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "0";

                   if (current1099.Field27 == "X") k_data.e1099K_DetailThirdPartyNetworkInd = "1";
                   else k_data.e1099K_DetailThirdPartyNetworkInd = "0";

                   if (current1099.Field28 == "X") k_data.e1099K_DetailPaymentCardInd = "1";
                   else k_data.e1099K_DetailPaymentCardInd = "0";


                   // One column carries either a phone number or a name. If checkPhoneNm accepts
                   // the text it goes to the phone field, otherwise to the name field, never to
                   // both. Only the empty string skips this step, leaving both fields unset.
                   if (current1099.Field29 != "")
                   {
                       if (validator.checkPhoneNm(current1099.Field29))
                           k_data.e1099K_DetailPSEPhoneNum = current1099.Field29;
                       else
                           k_data.e1099K_DetailPSENm = current1099.Field29;
                   }

                    // The second TIN notice indicator follows the same exact-"X" rule.
                    if (current1099.Field1 == "X") k_data.e1099K_DetailSecondTINNoticeInd = "1";
                    else k_data.e1099K_DetailSecondTINNoticeInd = "0";

                   // Each amount is passed with companyID and the shared errorlist, so whatever
                   // Get1099AmountValue records lands in the caller's list in the order of these
                   // calls; the returned string is stored as it comes back.
                   k_data.e1099K_DetailGrossAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                   k_data.e1099K_DetailCardNotPresentTransAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);

                   // Merchant category code and transaction count are copied verbatim, with no
                   // validation; an empty string leaves the property at its default.
                   if (current1099.Field4 != "")
                   {
                       k_data.e1099K_DetailMerchantCategoryCd = current1099.Field4;
                   }
                   if (current1099.Field5 != "")
                   {
                       k_data.e1099K_DetailPaymentTransactionCnt = current1099.Field5;
                   }

                   k_data.e1099K_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                   k_data.e1099K_DetailJanuaryAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                   k_data.e1099K_DetailFebruaryAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                   k_data.e1099K_DetailMarchAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                   k_data.e1099K_DetailAprilAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                   k_data.e1099K_DetailMayAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                   k_data.e1099K_DetailJuneAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                   k_data.e1099K_DetailJulyAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                   k_data.e1099K_DetailAugustAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                   k_data.e1099K_DetailSeptemberAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                   k_data.e1099K_DetailOctoberAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                   k_data.e1099K_DetailNovemberAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);
                   k_data.e1099K_DetailDecemberAmt = validator.Get1099AmountValue(current1099.Field18, companyID, ref errorlist);
                   k_data.e1099K_DetailCashTipsAmt = validator.Get1099AmountValue(current1099.Field30, companyID, ref errorlist);

                   // Tipped occupation codes are likewise copied as text, and only when non-empty.
                   if (current1099.Field31 != "")
                       k_data.e1099K_DetailTreasuryTippedOccupationCd1 = current1099.Field31;
                   if (current1099.Field32 != "")
                       k_data.e1099K_DetailTreasuryTippedOccupationCd2 = current1099.Field32;

                   // A non-empty first slot (Field21) creates the list with that state, its ID
                   // from Field20 and its withholding from Field19. The withholding text is copied
                   // raw rather than passed through Get1099AmountValue, so it adds nothing to
                   // errorlist.
                   if (current1099.Field21 != "")
                   {
                       k_data.e1099K_StateDetailList = new List<Form1099StateEntry>();
                       Form1099StateEntry state1 = new Form1099StateEntry();
                       state1.DetailStateAbbreviationCd = current1099.Field21;
                       state1.DetailStateidNum = current1099.Field20;
                       state1.DetailStateTaxWithheldAmt = current1099.Field19;
                       k_data.e1099K_StateDetailList.Add(state1);
                   }
                   // The second slot (Field24, with ID from Field23 and withholding from Field22)
                   // is appended after the first, so the list keeps slot order.
                   if (current1099.Field24 != "")
                   {
                       // The list is created only in the first block, so it is created here when
                       // Field21 is empty. When Field21 is set, the list from the first block is
                       // reused and both states end up together. If both slots are empty the
                       // property is not assigned by this method.
                       if (current1099.Field21 == "")
                       {
                           k_data.e1099K_StateDetailList = new List<Form1099StateEntry>();
                       }

                       Form1099StateEntry state2 = new Form1099StateEntry();
                       state2.DetailStateAbbreviationCd = current1099.Field24;
                       state2.DetailStateidNum = current1099.Field23;
                       state2.DetailStateTaxWithheldAmt = current1099.Field22;
                       k_data.e1099K_StateDetailList.Add(state2);
                   }

            return k_data;
        }

        #region Correct and Incorrect Section
        /// <summary>
        /// Single-record version of the file totals, taking one record and two flags. If either
        /// flag is true, every amount becomes "0" and each non-empty state slot gets an entry with
        /// count "0" and withholding "0". Otherwise the amounts come from this one record through
        /// Get1099AmountValue, and each state entry reports count "1" with that slot's withholding.
        /// </summary>
        public PaymentCard1099Data Process1099KTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            PaymentCard1099Data k_fileLevel = new PaymentCard1099Data();

            // Either flag alone is enough to zero the output; the two flags are not told apart
            // anywhere in this method.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                k_fileLevel.e1099K_TotalFederalIncomeTaxWithheldAmt = "0";
                k_fileLevel.e1099K_TotalGrossAmt = "0";
                k_fileLevel.e1099K_TotalCardNotPresentTransAmt = "0";
                k_fileLevel.e1099K_TotalJanuaryAmt = "0";
                k_fileLevel.e1099K_TotalFebruaryAmt = "0";
                k_fileLevel.e1099K_TotalMarchAmt = "0";
                k_fileLevel.e1099K_TotalAprilAmt = "0";
                k_fileLevel.e1099K_TotalMayAmt = "0";
                k_fileLevel.e1099K_TotalJuneAmt = "0";
                k_fileLevel.e1099K_TotalJulyAmt = "0";
                k_fileLevel.e1099K_TotalAugustAmt = "0";
                k_fileLevel.e1099K_TotalSeptemberAmt = "0";
                k_fileLevel.e1099K_TotalOctoberAmt = "0";
                k_fileLevel.e1099K_TotalNovemberAmt = "0";
                k_fileLevel.e1099K_TotalDecemberAmt = "0";
                k_fileLevel.e1099K_TotalCashTipsAmt = "0";

                // Zeroed state entries still carry the state code, so the state appears in the
                // output even though its count and withholding are "0".
                if (current1099.Field21 != "")
                {
                    k_fileLevel.e1099K_StateTotalList = new List<PaymentCardStateData>();
                    PaymentCardStateData state1 = new PaymentCardStateData();
                    state1.e1099K_StateTotalStateAbbreviationCd1 = current1099.Field21;
                    state1.e1099K_StateTotalReportedRcpntFormCnt = "0";
                    state1.e1099K_StateTotalStateTaxWithheldAmt = "0";
                    k_fileLevel.e1099K_StateTotalList.Add(state1);
                }

                // Same slot rules as the detail builders: the second slot appends to the list the
                // first slot created, or makes its own list when Field21 is empty.
                if (current1099.Field24 != "")
                {
                    if (current1099.Field21 == "")
                    {
                        k_fileLevel.e1099K_StateTotalList = new List<PaymentCardStateData>();
                    }

                    PaymentCardStateData state1 = new PaymentCardStateData();
                    state1.e1099K_StateTotalStateAbbreviationCd1 = current1099.Field24;
                    state1.e1099K_StateTotalReportedRcpntFormCnt = "0";
                    state1.e1099K_StateTotalStateTaxWithheldAmt = "0";
                    k_fileLevel.e1099K_StateTotalList.Add(state1);
                }
            }
            else
            {
                // Each total here is this record's own amount, and each conversion receives
                // errorlist as in the detail mapping. These calls start with Field6 rather than
                // Field2 as in the detail methods, so anything Get1099AmountValue records arrives
                // in a different order.
                k_fileLevel.e1099K_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalGrossAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalCardNotPresentTransAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalJanuaryAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalFebruaryAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalMarchAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalAprilAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalMayAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalJuneAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalJulyAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalAugustAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalSeptemberAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalOctoberAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalNovemberAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalDecemberAmt = validator.Get1099AmountValue(current1099.Field18, companyID, ref errorlist);
                k_fileLevel.e1099K_TotalCashTipsAmt = validator.Get1099AmountValue(current1099.Field30, companyID, ref errorlist);

                if (current1099.Field21 != "")
                {
                    k_fileLevel.e1099K_StateTotalList = new List<PaymentCardStateData>();
                    PaymentCardStateData state1 = new PaymentCardStateData();
                    state1.e1099K_StateTotalStateAbbreviationCd1 = current1099.Field21;
                    // A single record counts as one form for its state, so the count is the
                    // literal "1". The withholding is the raw Field19 text, not a converted
                    // amount.
                    state1.e1099K_StateTotalReportedRcpntFormCnt = "1";
                    state1.e1099K_StateTotalStateTaxWithheldAmt = current1099.Field19;
                    k_fileLevel.e1099K_StateTotalList.Add(state1);
                }
                if (current1099.Field24 != "")
                {
                    if (current1099.Field21 == "")
                    {
                        k_fileLevel.e1099K_StateTotalList = new List<PaymentCardStateData>();
                    }

                    PaymentCardStateData state1 = new PaymentCardStateData();
                    state1.e1099K_StateTotalStateAbbreviationCd1 = current1099.Field24;
                    state1.e1099K_StateTotalReportedRcpntFormCnt = "1";
                    // If both slots hold the same state, two entries with the same code are
                    // produced, each counting one form.
                    state1.e1099K_StateTotalStateTaxWithheldAmt = current1099.Field22;
                    k_fileLevel.e1099K_StateTotalList.Add(state1);
                }
            }

            return k_fileLevel;
        }
        /// <summary>
        /// Flagged version of the detail mapping. With either flag set, every indicator and amount
        /// is "0", and state entries keep their code and ID with withholding "0". In that case
        /// merchant code, transaction count, PSE name or phone and tipped occupation codes are left
        /// unset. With neither flag set, it produces the same mapping as the unflagged
        /// Process1099KDetails above.
        /// </summary>
        public PaymentCard1099Data Process1099KDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            PaymentCard1099Data k_data = new PaymentCard1099Data();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                // Indicators are forced to "0" here regardless of any "X" in the record.
                k_data.e1099K_DetailSecondTINNoticeInd = "0";
                k_data.e1099K_DetailPSEInd = "0";
                k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "0";
                k_data.e1099K_DetailThirdPartyNetworkInd = "0";
                k_data.e1099K_DetailPaymentCardInd = "0";
                k_data.e1099K_DetailGrossAmt = "0";
                k_data.e1099K_DetailCardNotPresentTransAmt = "0";
                k_data.e1099K_DetailFederalIncomeTaxWithheldAmt = "0";
                k_data.e1099K_DetailJanuaryAmt = "0";
                k_data.e1099K_DetailFebruaryAmt = "0";
                k_data.e1099K_DetailMarchAmt = "0";
                k_data.e1099K_DetailAprilAmt = "0";
                k_data.e1099K_DetailMayAmt = "0";
                k_data.e1099K_DetailJuneAmt = "0";
                k_data.e1099K_DetailJulyAmt = "0";
                k_data.e1099K_DetailAugustAmt = "0";
                k_data.e1099K_DetailSeptemberAmt = "0";
                k_data.e1099K_DetailOctoberAmt = "0";
                k_data.e1099K_DetailNovemberAmt = "0";
                k_data.e1099K_DetailDecemberAmt = "0";
                k_data.e1099K_DetailCashTipsAmt = "0";

                if (current1099.Field21 != "")
                {
                    k_data.e1099K_StateDetailList = new List<Form1099StateEntry>();
                    Form1099StateEntry state1 = new Form1099StateEntry();
                    state1.DetailStateAbbreviationCd = current1099.Field21;
                    state1.DetailStateidNum = current1099.Field20;
                    // The state ID from Field20 is kept; only the withheld amount is zeroed.
                    state1.DetailStateTaxWithheldAmt = "0";
                    k_data.e1099K_StateDetailList.Add(state1);
                }

                if (current1099.Field24 != "")
                {
                    if (current1099.Field21 == "")
                    {
                        k_data.e1099K_StateDetailList = new List<Form1099StateEntry>();
                    }
                    Form1099StateEntry state2 = new Form1099StateEntry();
                    state2.DetailStateAbbreviationCd = current1099.Field24;
                    state2.DetailStateidNum = current1099.Field23;
                    state2.DetailStateTaxWithheldAmt = "0";
                    k_data.e1099K_StateDetailList.Add(state2);
                }
            }
            else
            {
                //DETAIL LEVEL

                #region KUJB - 4
                if (current1099.Field25 == "X") k_data.e1099K_DetailPSEInd = "1";
                else k_data.e1099K_DetailPSEInd = "0";
                #endregion

                #region KUJB - 5
                if (current1099.Field26 == "X") k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "1";
                else k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "0";
                #endregion

                #region KUJB - 6
                if (current1099.Field27 == "X") k_data.e1099K_DetailThirdPartyNetworkInd = "1";
                else k_data.e1099K_DetailThirdPartyNetworkInd = "0";
                #endregion

                #region KUJB - 7
                if (current1099.Field28 == "X") k_data.e1099K_DetailPaymentCardInd = "1";
                else k_data.e1099K_DetailPaymentCardInd = "0";
                #endregion

                #region KUJB - 8
                // Same phone-or-name split as in the unflagged overload, again skipped only for an
                // exact empty string.
                if (current1099.Field29 != "")
                {
                    if (validator.checkPhoneNm(current1099.Field29))
                        k_data.e1099K_DetailPSEPhoneNum = current1099.Field29;
                    else
                        k_data.e1099K_DetailPSENm = current1099.Field29;
                }
                #endregion

                #region KUJB - 0   
                if (current1099.Field1 == "X") k_data.e1099K_DetailSecondTINNoticeInd = "1";
                else k_data.e1099K_DetailSecondTINNoticeInd = "0";
                #endregion
                #region KUJB - 9
                // From here the amount conversions run in the same order as in the unflagged
                // overload, starting with Field2, so errorlist receives anything they record in
                // the same sequence.
                k_data.e1099K_DetailGrossAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                #endregion
                #region KUJB - 10
                k_data.e1099K_DetailCardNotPresentTransAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                #endregion
                #region KUJB - 11
                if (current1099.Field4 != "")
                {
                    k_data.e1099K_DetailMerchantCategoryCd = current1099.Field4;
                }
                #endregion
                #region KUJB - 12
                if (current1099.Field5 != "")
                {
                    k_data.e1099K_DetailPaymentTransactionCnt = current1099.Field5;
                }
                #endregion
                #region KUJB - 13
                k_data.e1099K_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                #endregion
                #region KUJB - 14
                k_data.e1099K_DetailJanuaryAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                #endregion
                #region KUJB - 15
                k_data.e1099K_DetailFebruaryAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                #endregion
                #region KUJB - 16
                k_data.e1099K_DetailMarchAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                #endregion
                #region KUJB - 17
                k_data.e1099K_DetailAprilAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                #endregion
                #region KUJB - 18
                k_data.e1099K_DetailMayAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                #endregion
                #region KUJB - 19
                k_data.e1099K_DetailJuneAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                #endregion
                #region KUJB - 20
                k_data.e1099K_DetailJulyAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                #endregion
                #region KUJB - 21
                k_data.e1099K_DetailAugustAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                #endregion
                #region KUJB - 22
                k_data.e1099K_DetailSeptemberAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                #endregion
                #region KUJB - 23
                k_data.e1099K_DetailOctoberAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                #endregion
                #region KUJB - 24
                k_data.e1099K_DetailNovemberAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);
                #endregion
                #region KUJB - 25
                k_data.e1099K_DetailDecemberAmt = validator.Get1099AmountValue(current1099.Field18, companyID, ref errorlist);
                #endregion
                #region KUJB - 26
                // Cash tips again come from Field30, after the twelve monthly columns Field7 to
                // Field18.
                k_data.e1099K_DetailCashTipsAmt = validator.Get1099AmountValue(current1099.Field30, companyID, ref errorlist);
                #endregion
                #region KUJB - 27
                if (current1099.Field31 != "")
                    k_data.e1099K_DetailTreasuryTippedOccupationCd1 = current1099.Field31;
                #endregion
                #region KUJB - 28
                if (current1099.Field32 != "")
                    k_data.e1099K_DetailTreasuryTippedOccupationCd2 = current1099.Field32;
                #endregion
                #region KUJB - 29
                // State slots are built exactly as in the unflagged overload, with the withholding
                // copied as raw text.
                if (current1099.Field21 != "")
                {
                    k_data.e1099K_StateDetailList = new List<Form1099StateEntry>();
                    Form1099StateEntry state1 = new Form1099StateEntry();
                    state1.DetailStateAbbreviationCd = current1099.Field21;
                    state1.DetailStateidNum = current1099.Field20;
                    state1.DetailStateTaxWithheldAmt = current1099.Field19;
                    k_data.e1099K_StateDetailList.Add(state1);
                }
                if (current1099.Field24 != "")
                {
                    if (current1099.Field21 == "")
                    {
                        k_data.e1099K_StateDetailList = new List<Form1099StateEntry>();
                    }

                    Form1099StateEntry state1 = new Form1099StateEntry();
                    state1.DetailStateAbbreviationCd = current1099.Field24;
                    state1.DetailStateidNum = current1099.Field23;
                    state1.DetailStateTaxWithheldAmt = current1099.Field22;
                    k_data.e1099K_StateDetailList.Add(state1);
                }
                #endregion
            }

            // The caller gets a new object on each call; nothing from this record remains on the
            // processor.
            return k_data;
        }
        #endregion
        #endregion
    }
}
