/*
 * Builds 1099-K form data for a company and tax year from generic Main1099 records, whose numbered
 * text fields carry the form's boxes. Process1099K loads the records through DataUtilities. The
 * list overload of Process1099KTotalGrp sums the amount fields across all records into one totals
 * object. The Process1099KDetails overloads map a single record's indicator flags, names and
 * amounts into detail fields. Detail amounts, and the totals in the per-record overload, go
 * through FormValidator.Get1099AmountValue, which also receives the caller's error list by ref.
 * The two overloads that take incorrectFormFiled and incorrectFrmtoRcpnt return blanked amounts
 * and indicators when either flag is set.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using System.Linq;
using TorsaVan;
using System.Data;
using TorsaVan.sXL;
using C1.C1Zip;
using WelsaNor;
using System.Runtime.CompilerServices;
using System.Xml.Linq;

namespace TorsaVan
{
	/// <summary>
	/// Holds its collaborators as instance fields, so every call on one instance shares the same
	/// DataUtilities and FormValidator objects.
	/// </summary>
	internal class Form1099KProcessor
	{
    /// <summary>
    /// Created empty by the constructor and not read or written by any method here.
    /// </summary>
    public GenericFormData genData;
      /// <summary>
      /// Starts as an empty list in the constructor; no method here adds to it.
      /// </summary>
      public List<Form1099StateEntry> state_list;
			
			
			private WelsaNor.MainSecurityManager amdDal;
			private PublicVariables pb;
			private DataUtilities dU;
    /// <summary>
    /// The only collaborator the detail and per-record total methods use; every amount they convert
    /// passes through it.
    /// </summary>
    private FormValidator validator;
    /// <summary>
    /// Builds each collaborator eagerly, so a constructor failure in any of them stops construction
    /// of the processor.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    public Form1099KProcessor()
			{
			genData = new GenericFormData();
      state_list = new List<Form1099StateEntry>();
			amdDal = new WelsaNor.MainSecurityManager();
			pb = new PublicVariables();
			dU = new DataUtilities();
        validator = new FormValidator();
    }

    /// <summary>
    /// Returns the records DataUtilities gives for this company, form type and tax year, with no
    /// filtering or validation of its own.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    public List<Main1099> Process1099K(string companyId, string taxYr)
	  {
      // The empty list made here is replaced by the result of the next call, so the caller gets
      // whatever populate1099byFrmType returns.
      List<Main1099> current1099 = new List<Main1099>();

      // The form-type code is passed exactly as this literal; changing it changes which records
      // come back.
      current1099 = dU.populate1099byFrmType(companyId, "10099K",taxYr);
      return current1099;
    }

    /// <summary>
    /// Produces totals from raw field text rather than through the validator, so nothing is added
    /// to any error list here. Each total is a decimal sum turned back into a string. A null list
    /// makes Select throw, while an empty list gives "0" for every total.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    public Form1099KData Process1099KTotalGrp(List<Main1099> current1099)
    {
      Form1099KData k_data = new Form1099KData();
      // A field that fails decimal.TryParse under the current culture, including null or empty,
      // adds 0. For example, Field6 values "100.50", "abc" and "25" give 100.50 + 0 + 25 = 125.50,
      // written as "125.50" because decimal keeps the larger scale.
      k_data.e1099K_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => decimal.TryParse(i.Field6, out var d) ? d : 0).Sum().ToString();
      // Field2 feeds the gross total and Field3 the card-not-present total. Fields 7 through 18
      // map in order to January through December, the same mapping the detail methods use.
      k_data.e1099K_TotalGrossAmt = current1099.Select(i => decimal.TryParse(i.Field2, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalCardNotPresentTransAmt = current1099.Select(i => decimal.TryParse(i.Field3, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalJanuaryAmt = current1099.Select(i => decimal.TryParse(i.Field7, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalFebruaryAmt = current1099.Select(i => decimal.TryParse(i.Field8, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalMarchAmt = current1099.Select(i => decimal.TryParse(i.Field9, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalAprilAmt = current1099.Select(i => decimal.TryParse(i.Field10, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalMayAmt = current1099.Select(i => decimal.TryParse(i.Field11, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalJuneAmt = current1099.Select(i => decimal.TryParse(i.Field12, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalJulyAmt = current1099.Select(i => decimal.TryParse(i.Field13, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalAugustAmt = current1099.Select(i => decimal.TryParse(i.Field14, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalSeptemberAmt = current1099.Select(i => decimal.TryParse(i.Field15, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalOctoberAmt = current1099.Select(i => decimal.TryParse(i.Field16, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalNovemberAmt = current1099.Select(i => decimal.TryParse(i.Field17, out var d) ? d : 0).Sum().ToString();
      k_data.e1099K_TotalDecemberAmt = current1099.Select(i => decimal.TryParse(i.Field18, out var d) ? d : 0).Sum().ToString();
      return k_data;
    }

    /// <summary>
    /// Maps one record into detail fields with no way to blank the output; the flag-taking overload
    /// below repeats this mapping in its else branch. Amount conversions share the caller's error
    /// list by ref, so any errors they record stay visible after the call.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    public Form1099KData Process1099KDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
    {
      Form1099KData k_data = new Form1099KData();

      // Each indicator becomes "X" only when its field is exactly "1". Any other text, including
      // "Y", "true", empty or null, yields an empty string.
      if (current1099.Field25 == "1")
            {
                k_data.e1099K_DetailPSEInd = "X";
            }
            else
            {
                k_data.e1099K_DetailPSEInd = "";
            }

            if (current1099.Field26 == "1")
            {
                k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "X";
            }
            else
            {
                k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "";
            }

            if (current1099.Field27 == "1")
            {
                k_data.e1099K_DetailThirdPartyNetworkInd = "X";
            }
            else
            {
                k_data.e1099K_DetailThirdPartyNetworkInd = "";
            }
            if (current1099.Field28 == "1")
            {
                k_data.e1099K_DetailPaymentCardInd = "X";
            }
            else
            {
                k_data.e1099K_DetailPaymentCardInd = "";
            }
            // The name and phone are copied only when not the empty string. A null field still
            // passes the check and is assigned as null, while an empty one leaves the property at
            // its initial value.
            if (current1099.Field29 != "")
            {
                k_data.e1099K_DetailPSENm = current1099.Field29;
            }
            if (current1099.Field30 != "")
            {
                k_data.e1099K_DetailPSEPhoneNum = current1099.Field30;
            }


            // Field1 drives the second TIN notice indicator by the same "1"-to-"X" rule as the
            // other flags.
            if (current1099.Field1 == "1")
            {
                k_data.e1099K_DetailSecondTINNoticeInd = "X";
            }
            else
            {
                k_data.e1099K_DetailSecondTINNoticeInd = "";
            }

            // Amounts are converted by the validator rather than parsed here, so formatting and
            // error reporting follow its rules, and the company ID is passed along with each
            // value.
            k_data.e1099K_DetailGrossAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            k_data.e1099K_DetailCardNotPresentTransAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            // The merchant category code and payment transaction count are copied as raw text
            // without going through the validator, so no amount checks or error entries apply to
            // them.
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
          
      return k_data;
    }

    #region InCorrect Form Type to Recipent

    /// <summary>
    /// Unlike the list overload, this one takes totals from a single record and passes every amount
    /// through the validator, so errors can be reported. Setting either flag returns all total
    /// fields blank and makes no validator calls.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    public Form1099KData Process1099KTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
    {
      Form1099KData k_data = new Form1099KData();

      // Either flag alone is enough to blank the output; both false is the only path that reads
      // the record.
      if (incorrectFormFiled || incorrectFrmtoRcpnt)
      {
        k_data.e1099K_TotalFederalIncomeTaxWithheldAmt = "";
        k_data.e1099K_TotalGrossAmt = "";
        k_data.e1099K_TotalCardNotPresentTransAmt = "";
        k_data.e1099K_TotalJanuaryAmt = "";
        k_data.e1099K_TotalFebruaryAmt = "";
        k_data.e1099K_TotalMarchAmt = "";
        k_data.e1099K_TotalAprilAmt = "";
        k_data.e1099K_TotalMayAmt = "";
        k_data.e1099K_TotalJuneAmt = "";
        k_data.e1099K_TotalJulyAmt = "";
        k_data.e1099K_TotalAugustAmt = "";
        k_data.e1099K_TotalSeptemberAmt = "";
        k_data.e1099K_TotalOctoberAmt = "";
        k_data.e1099K_TotalNovemberAmt = "";
        k_data.e1099K_TotalDecemberAmt = "";
      }
      else
      {
        // Same field-to-total mapping as the summing overload: Field6 withheld, Field2 gross,
        // Field3 card-not-present, Fields 7 to 18 January to December.
        k_data.e1099K_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
        k_data.e1099K_TotalGrossAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
        k_data.e1099K_TotalCardNotPresentTransAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
        k_data.e1099K_TotalJanuaryAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
        k_data.e1099K_TotalFebruaryAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
        k_data.e1099K_TotalMarchAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
        k_data.e1099K_TotalAprilAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
        k_data.e1099K_TotalMayAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
        k_data.e1099K_TotalJuneAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
        k_data.e1099K_TotalJulyAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
        k_data.e1099K_TotalAugustAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
        k_data.e1099K_TotalSeptemberAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
        k_data.e1099K_TotalOctoberAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
        k_data.e1099K_TotalNovemberAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);
        k_data.e1099K_TotalDecemberAmt = validator.Get1099AmountValue(current1099.Field18, companyID, ref errorlist);
      }

      return k_data;
    }

    /// <summary>
    /// Flag-aware form of the detail mapping. When either flag is set, indicators and amounts come
    /// back as empty strings and the record is not read, so a null current1099 does not fail on
    /// that path.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    public Form1099KData Process1099KDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
    {
      Form1099KData k_data = new Form1099KData();

      // The PSE name, PSE phone, merchant category code and transaction count are not assigned in
      // this branch, so they keep whatever a new Form1099KData starts with.
      if (incorrectFormFiled || incorrectFrmtoRcpnt)
      {
        k_data.e1099K_DetailSecondTINNoticeInd = "";

        k_data.e1099K_DetailPSEInd = "";

        k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "";

        k_data.e1099K_DetailThirdPartyNetworkInd = "";

        k_data.e1099K_DetailPaymentCardInd = "";

        k_data.e1099K_DetailGrossAmt = "";

        k_data.e1099K_DetailCardNotPresentTransAmt = "";

        k_data.e1099K_DetailFederalIncomeTaxWithheldAmt = "";

        k_data.e1099K_DetailJanuaryAmt = "";

        k_data.e1099K_DetailFebruaryAmt = "";

        k_data.e1099K_DetailMarchAmt = "";

        k_data.e1099K_DetailAprilAmt = "";

        k_data.e1099K_DetailMayAmt = "";

        k_data.e1099K_DetailJuneAmt = "";

        k_data.e1099K_DetailJulyAmt = "";

        k_data.e1099K_DetailAugustAmt = "";

        k_data.e1099K_DetailSeptemberAmt = "";

        k_data.e1099K_DetailOctoberAmt = "";

        k_data.e1099K_DetailNovemberAmt = "";

        k_data.e1099K_DetailDecemberAmt = "";
      }
      else
      {
        // Same mapping as the first Process1099KDetails, so a change to field positions or the
        // "1"-to-"X" rule has to be made in both places to keep the two outputs alike.
        if (current1099.Field25 == "1")
        {
          k_data.e1099K_DetailPSEInd = "X";
        }
        else
        {
          k_data.e1099K_DetailPSEInd = "";
        }

        if (current1099.Field26 == "1")
        {
          k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "X";
        }
        else
        {
          k_data.e1099K_DetailEPFOrOtherThirdPartyInd = "";
        }

        if (current1099.Field27 == "1")
        {
          k_data.e1099K_DetailThirdPartyNetworkInd = "X";
        }
        else
        {
          k_data.e1099K_DetailThirdPartyNetworkInd = "";
        }
        if (current1099.Field28 == "1")
        {
          k_data.e1099K_DetailPaymentCardInd = "X";
        }
        else
        {
          k_data.e1099K_DetailPaymentCardInd = "";
        }
        if (current1099.Field29 != "")
        {
          k_data.e1099K_DetailPSENm = current1099.Field29;
        }
        if (current1099.Field30 != "")
        {
          k_data.e1099K_DetailPSEPhoneNum = current1099.Field30;
        }


        if (current1099.Field1 == "1")
        {
          k_data.e1099K_DetailSecondTINNoticeInd = "X";
        }
        else
        {
          k_data.e1099K_DetailSecondTINNoticeInd = "";
        }

        // The validator is called in the same field order as the other detail method, so any
        // entries it adds to errorlist appear in that order: gross, card-not-present, withheld,
        // then the months.
        k_data.e1099K_DetailGrossAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
        k_data.e1099K_DetailCardNotPresentTransAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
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
      }

      return k_data;
    }
    #endregion

  }
}
