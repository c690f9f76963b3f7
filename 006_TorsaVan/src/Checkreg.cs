/*
 * Holds one check register entry as a plain data object: each private field is exposed unchanged
 * by a get/set property with no validation, so callers such as Calc read and fill it directly.
 */
using System;

namespace TorsaVan
{
	class Checkreg
	{
		/// <summary>
		/// DateTime fields that are never set stay at DateTime.MinValue.
		/// </summary>
		private DateTime p_Date;
		private string p_EmpID;
		private string p_CheckNumber;
		private string p_AccountID;
		/// <summary>
		/// SortCheckNumber is stored apart from the string CheckNumber, and nothing here keeps the
		/// two in step.
		/// </summary>
		private int p_SortCheckNumber;
		private decimal p_Amount;
		private DateTime p_BegDate;
		private DateTime p_EndDate;
		/// <summary>
		/// PostID is the key Calc.getStateDeductionForEmployee uses to fetch the state deduction
		/// rows for this check.
		/// </summary>
		private string p_PostID;
		private DateTime p_EntryDate;
		private string p_EntryMethod;
		private string p_EntryChangedOn;
		private string p_Memo;
		private bool p_PostedToGL;
		private string p_PostedDate;
		private bool p_Convert;
		private double p_WeeksWorked;

		public DateTime Date
		{
			get { return p_Date; }
			set { p_Date = value; }
		}
		public string EmpID
		{
			get { return p_EmpID; }
			set { p_EmpID = value; }
		}
		public string CheckNumber
		{
			get { return p_CheckNumber; }
			set { p_CheckNumber = value; }
		}
		public string AccountID
		{
			get { return p_AccountID; }
			set { p_AccountID = value; }
		}
		public int SortCheckNumber
		{
			get { return p_SortCheckNumber; }
			set { p_SortCheckNumber = value; }
		}

		public decimal Amount
		{
			get { return p_Amount; }
			set { p_Amount = value; }
		}
		public DateTime BegDate
		{
			get { return p_BegDate; }
			set { p_BegDate = value; }
		}
		public DateTime EndDate
		{
			get { return p_EndDate; }
			set { p_EndDate = value; }
		}
		public string PostID
		{
			get { return p_PostID; }
			set { p_PostID = value; }
		}
		public DateTime EntryDate
		{
			get { return p_EntryDate; }
			set { p_EntryDate = value; }
		}
		public string EntryMethod
		{
			get { return p_EntryMethod; }
			set { p_EntryMethod = value; }
		}
		public string EntryChangedOn
		{
			get { return p_EntryChangedOn; }
			set { p_EntryChangedOn = value; }
		}
		public string Memo
		{
			get { return p_Memo; }
			set { p_Memo = value; }
		}
		public bool PostedToGL
		{
			get { return p_PostedToGL; }
			set { p_PostedToGL = value; }
		}
		public string PostedDate
		{
			get { return p_PostedDate; }
			set { p_PostedDate = value; }
		}
		/// <summary>
		/// Inside this class the name Convert resolves to this bool property, so a call such as
		/// Convert.ToInt32 added here would have to be written as System.Convert.
		/// </summary>
		public bool Convert
		{
			get { return p_Convert; }
			set { p_Convert = value; }
		}
		public double WeeksWorked
		{
			get { return p_WeeksWorked; }
			set { p_WeeksWorked = value; }
		}
	}
}
