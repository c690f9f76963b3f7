/*
 * Writes the 1099-S and 1099-SA parts of an XML document through a caller's XmlTextWriter. Each
 * details method first loads two things for one Main1099 record: its generic data and its
 * form-specific data. Both loads use the class's strCompanyID and m_err. The method then opens a
 * details element and lets ComposeFrmDetailsGeneric write the shared fields inside it. After that
 * it appends the form-specific elements, skipping some optional ones when they are null or empty.
 * The 1099-SA total method instead loads the 1099-SA list for a company and strTaxYear into the
 * Form1099SaList field and writes its totals.
 */
using OblaLor;
using System.Xml;
using WELSANOR;
using System.Data.Sql;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.IO.Compression;
using C1.C1Zip;
using System.Security.Cryptography;
using System.Runtime.CompilerServices;

namespace TorsaVan
{
    partial class XML1099
    {
        #region components


        /// <summary>
        /// Writes one eFile1099S_FormDetails element for current1099, and recordID goes only to the
        /// generic part. m_err is passed by reference to both processors, and the elements are
        /// written whatever ends up there.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099SDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            Form1099SData Statements = new Form1099SData();
            GenericFormData genericData = new GenericFormData();
            genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Statements = form1099S.Process1099SDetails(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("eFile1099S_FormDetails");
            // This is called after the start element so that the generic fields become the first
            // children of the details element, because output order follows call order.
            ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
            xmlWriter.WriteElementString("eFile1099S_DetailClosingDt", Statements.e1099S_DetailClosingDt);
            xmlWriter.WriteElementString("eFile1099S_DetailTotalGrossProceedsAmt", Statements.e1099S_DetailTotalGrossProceedsAmt);
            xmlWriter.WriteElementString("eFile1099S_DetailCashGrossProceedsAmt", Statements.e1099S_DetailCashGrossProceedsAmt);
            xmlWriter.WriteElementString("eFile1099S_DetailDAGrossProceedsAmt", Statements.e1099S_DetailDAGrossProceedsAmt);
            // The address or legal description is written only when it has text, while the amount
            // and indicator elements around it are written every time.
            if (!string.IsNullOrEmpty(Statements.e1099S_DetailAddressOrLegalDesc))
                xmlWriter.WriteElementString("eFile1099S_DetailAddressOrLegalDesc", Statements.e1099S_DetailAddressOrLegalDesc);
            xmlWriter.WriteElementString("eFile1099S_DetailBuyerRealEstateTaxAmt", Statements.e1099S_DetailBuyerRealEstateTaxAmt);
            xmlWriter.WriteElementString("eFile1099S_DetailTransferorRcvdConsiderationInd", Statements.e1099S_DetailTransferorRcvdConsiderationInd);
            xmlWriter.WriteElementString("eFile1099S_DetailTransferorForeignPersonInd", Statements.e1099S_DetailTransferorForeignPersonInd);
            // The fields from the type code through the acquired date are each optional and
            // omitted when null or empty, so a record may carry any subset of them.
            if (!string.IsNullOrEmpty(Statements.e1099S_DetailDATypeCd))
                xmlWriter.WriteElementString("eFile1099S_DetailDATypeCd", Statements.e1099S_DetailDATypeCd);
            if (!string.IsNullOrEmpty(Statements.e1099S_DetailDANm))
                xmlWriter.WriteElementString("eFile1099S_DetailDANm", Statements.e1099S_DetailDANm);
            if (!string.IsNullOrEmpty(Statements.e1099S_DetailDAUnitQty))
                xmlWriter.WriteElementString("eFile1099S_DetailDAUnitQty", Statements.e1099S_DetailDAUnitQty);
            if (!string.IsNullOrEmpty(Statements.e1099S_DetailAcquiredDt))
                xmlWriter.WriteElementString("eFile1099S_DetailAcquiredDt", Statements.e1099S_DetailAcquiredDt);

            // Closes eFile1099S_FormDetails so that later elements do not nest inside this record.
            xmlWriter.WriteEndElement();
        }



        /// <summary>
        /// Uses the companyID argument rather than strCompanyID, plus the strTaxYear field, to load
        /// the list. The result replaces Form1099SaList for any later use in this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099SATotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1099SAData Statements = new Form1099SAData();
            Form1099SaList = form1099Sa.Process1099SA(companyID, strTaxYear);
            // Totals are computed from the list just loaded, not from anything Form1099SaList held
            // before.
            Statements = form1099Sa.Process1099SATotalGrp(Form1099SaList);
            xmlWriter.WriteStartElement("eFile1099SA_TotalGroup");
            xmlWriter.WriteElementString("eFile1099SA_TotalGrossDistributionAmt", Statements.e1099SA_TotalGrossDistributionAmt);
            xmlWriter.WriteElementString("eFile1099SA_TotalExcessContributionsEarningsAmt", Statements.e1099SA_TotalExcessContributionsEarningsAmt);
            xmlWriter.WriteElementString("eFile1099SA_TotalFMVOnDateOfDeathAmt", Statements.e1099SA_TotalFMVOnDateOfDeathAmt);
            xmlWriter.WriteEndElement();
        }


        /// <summary>
        /// Follows the same pattern as Compose1099SDetails for a 1099-SA record: generic fields
        /// first, then the amounts, the optional distribution code and the three account-type
        /// indicators.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099SADetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {

            Form1099SAData Statements = new Form1099SAData();
            GenericFormData genericData = new GenericFormData();
            genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Statements = form1099Sa.Process1099SADetails(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("eFile1099SA_FormDetails");
            ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
            xmlWriter.WriteElementString("eFile1099SA_DetailGrossDistributionAmt", Statements.e1099SA_DetailGrossDistributionAmt);
            xmlWriter.WriteElementString("eFile1099SA_DetailExcessContributionsEarningsAmt", Statements.e1099SA_DetailExcessContributionsEarningsAmt);
            // The distribution code element is left out entirely when the code is null or empty.
            if (!string.IsNullOrEmpty(Statements.e1099SA_DetailForm1099SADistributionCd))
            {
                xmlWriter.WriteElementString("eFile1099SA_DetailForm1099SADistributionCd", Statements.e1099SA_DetailForm1099SADistributionCd);
            }

            xmlWriter.WriteElementString("eFile1099SA_DetailFMVOnDateOfDeathAmt", Statements.e1099SA_DetailFMVOnDateOfDeathAmt);
            xmlWriter.WriteElementString("eFile1099SA_DetailHSAInd", Statements.e1099SA_DetailHSAInd);
            xmlWriter.WriteElementString("eFile1099SA_DetailArcherMSAInd", Statements.e1099SA_DetailArcherMSAInd);
            xmlWriter.WriteElementString("eFile1099SA_DetailMAMSAInd", Statements.e1099SA_DetailMAMSAInd);
            xmlWriter.WriteEndElement();

        }
        #endregion
    }
}
