/*
 * Holds the fields of a cash receipts report row, pairing raw values (nullable dates, ledger and
 * chart-of-accounts ids, credit and debit amounts) with string versions for display, header and
 * balance lines. Nothing converts between the raw and string fields, so each must be set on its
 * own. A new instance has null dates, zero numbers and empty strings.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
	class ReportCashReceiptsTable
	{
		/// <summary>
		/// Nullable, so a row can leave any of the three dates unset; the matching Str properties
		/// start empty and are set separately.
		/// </summary>
		public DateTime? startDate { get; set; }
		public DateTime? endDate { get; set; }
		public DateTime? checkDate { get; set; }
		public bool credit { get; set; } = false;
		/// <summary>
		/// Starts at zero, and creditAcctNumStr holds its text form independently.
		/// </summary>
		public float creditAcctNum { get; set; } = 0;
		public long idChartOfAccounts { get; set; }
		public long idLedger { get; set; }
		public decimal creditAmount { get; set; }
		public decimal debitAmount { get; set; }
		public string sourceDescription { get; set; }
		public string startDateStr { get; set; }
		public string endDateStr { get; set; } 
		public string headerAcctNumberStartStr { get; set; }
		public string headerAcctNumberEndStr  { get; set; }
		public string headerAcctNameStr { get; set; }
		public string creditAcctNumStr  { get; set; } 
		public string creditAcctNameStr { get; set; }
		public string referenceNumStr { get; set; }
		public string depositAmountStr { get; set; }
		public string checkDateStr { get; set; }									 
		public string cashBalanceStartStr { get; set; }
		public string plusDepositsStr { get; set; }
		public string minusTotalChecksStr { get; set; }
		public string cashBalanceEndStr { get; set; }
		public string typeStr  { get; set; }
		public string businessName  { get; set; }
		public string preparedBy  { get; set; }
		public string closingStatement  { get; set; }
		public string dateAndTime  { get; set; }
		public bool showPageCount  { get; set; } = false;

		/// <summary>
		/// Runs after the property initializers, so credit, creditAcctNum and showPageCount get the
		/// same defaults twice; ids and amounts start at zero and every string at empty.
		/// </summary>
		public ReportCashReceiptsTable()
		{
			startDate = null;
			endDate = null;
			checkDate = null;
			credit = false;
			creditAcctNum = 0;
			idChartOfAccounts = 0;
			idLedger = 0;
			creditAmount = 0;
			debitAmount = 0;
			sourceDescription = string.Empty;
			startDateStr = string.Empty;
			endDateStr = string.Empty;
		    headerAcctNumberStartStr = string.Empty;
			headerAcctNumberEndStr = string.Empty;
			headerAcctNameStr = string.Empty;
			creditAcctNumStr = string.Empty;
			creditAcctNameStr = string.Empty;
			referenceNumStr = string.Empty;
			depositAmountStr = string.Empty;
			checkDateStr = string.Empty;
			cashBalanceStartStr = string.Empty;
			plusDepositsStr = string.Empty;
			minusTotalChecksStr = string.Empty;
			cashBalanceEndStr = string.Empty;
			typeStr = string.Empty;
			businessName = string.Empty;
			preparedBy = string.Empty;
			closingStatement = string.Empty;
			dateAndTime = string.Empty;
			showPageCount = false;
		}
	}
}
