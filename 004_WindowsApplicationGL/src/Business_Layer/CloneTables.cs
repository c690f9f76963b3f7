/*
 * Defines four plain data classes whose parameterless constructors give every property a starting
 * value. Numbers start at zero, strings empty rather than null, dates null and flags false, except
 * one flag that starts true. No class calls another and none holds shared state, so callers set
 * the properties after construction. Three classes are internal to the assembly, while the
 * preparer class is public.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    #region Ledger Details Consolidate

    internal class LedgerDetailsConsolidateTable
    {
        public decimal amount { get; set; }
        public bool credit { get; set; }
        public bool cleared { get; set; }
        public long id { get; set; }
        public long idDepartment { get; set; }
        public long idAccount { get; set; }
        public long idLedger { get; set; }
        public long postID { get; set; }
        public float accountNumber { get; set; }
        public string deptIdStr { get; set; }

        public LedgerDetailsConsolidateTable()
        {
            amount = 0;
            // A new ledger line defaults to the credit side, so a caller building a debit must set
            // this to false itself.
            credit = true;
            cleared = false;
            id = 0;
            idDepartment = 0;
            idAccount = 0;
            idLedger = 0;
            postID = 0;
            accountNumber = 0;
            // The department string starts empty rather than null, so string methods called on an
            // unset value do not throw.
            deptIdStr = string.Empty;
        }
    }

    #endregion

    #region Main1099

    internal class Main1099Table
    {
        public int year { get; set; }
        public long vendorID { get; set; }
        public string type1099 { get; set; }
        public string boxNumber { get; set; }
        public bool void1 { get; set; }

        public Main1099Table()
        {
            year = 0;
            vendorID = 0;
            type1099 = string.Empty;
            boxNumber = string.Empty;
            // A new record starts as not void, so only records explicitly marked will count as
            // void.
            void1 = false;
        }
    }

    #endregion

    #region MainDeleteHistory

    internal class MainDeleteHistoryTable
    {
        public long id { get; set; }
        public string description { get; set; }
        public string tableName { get; set; }
        public short moduleID { get; set; }
        /// <summary>
        /// Both dates are nullable and start null, which leaves "no date recorded" distinct from
        /// any real date value.
        /// </summary>
        public DateTime? deleteDate { get; set; }
        public short userID { get; set; }
        public long oldID { get; set; }
        public DateTime? oldDate { get; set; }
        public decimal oldAmount { get; set; }

        public MainDeleteHistoryTable()
        {
            id = 0;
            description = string.Empty;
            tableName = string.Empty;
            moduleID = 0;
            deleteDate = null;
            userID = 0;
            oldID = 0;
            oldDate = null;
            oldAmount = 0;
        }
    }

    #endregion

    #region PreparerInfo

    /// <summary>
    /// Unlike the other classes here, this one is public and so visible outside the assembly.
    /// </summary>
    public class PreparerInfoTable
    {
        public string businessname { get; set; }
        public string contactName { get; set; }
        public string title { get; set; }
        public string address1 { get; set; }
        public string address2 { get; set; }
        public string city { get; set; }
        public string state { get; set; }
        public string zip { get; set; }
        public string reportName { get; set; }
        public string reportPosition { get; set; }
        public string reportPhone { get; set; }

        /// <summary>
        /// Every text field starts empty rather than null, so an unfilled field can be concatenated
        /// or printed without a null check.
        /// </summary>
        public PreparerInfoTable()
        {
            businessname = string.Empty;
            contactName = string.Empty;
            title = string.Empty;
            address1 = string.Empty;
            address2 = string.Empty;
            city = string.Empty;
            state = string.Empty;
            zip = string.Empty;
            reportName = string.Empty;
            reportPosition = string.Empty;
            reportPhone = string.Empty;
        }
    }

    #endregion
}
