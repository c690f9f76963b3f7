/*
 * Carries one pay line for an employee's check: employee identifiers, check date and number, pay
 * type, tax and pay method, a rate, hours and amounts in Reg, OT and DT groups, a PC count and
 * amount, a total, a work comp rate, and state, SUI, local, department, job cost and post codes
 * plus a memo. Every property is a plain get and set over its private field, with no validation
 * and nothing derived, so each value is exactly what the caller last assigned.
 */
using System;

namespace TorsaVan
{
    /// <summary>
    /// Until set, strings are null, CheckDate is DateTime.MinValue and all numbers are zero.
    /// </summary>
    class Payinfo
    {
        private string p_EmpID;
        /// <summary>
        /// EmpID and EmpIDNum are set separately, and nothing here keeps them matching.
        /// </summary>
        public string EmpID { get { return p_EmpID; } set { p_EmpID = value; } }

        private int p_EmpIDNum;
        public int EmpIDNum { get { return p_EmpIDNum; } set { p_EmpIDNum = value; } }

        private DateTime p_CheckDate;
        public DateTime CheckDate { get { return p_CheckDate; } set { p_CheckDate = value; } }

        private string p_CheckNumber;
        public string CheckNumber { get { return p_CheckNumber; } set { p_CheckNumber = value; } }

        private string p_PayType;
        /// <summary>
        /// Inside Payinfo the simple name PayType binds to this string property, so code here that
        /// needs the PayType class must write TorsaVan.PayType.
        /// </summary>
        public string PayType { get { return p_PayType; } set { p_PayType = value; } }

        private int p_PayTypeID;
        public int PayTypeID { get { return p_PayTypeID; } set { p_PayTypeID = value; } }

        private string p_TaxMethod;
        public string TaxMethod { get { return p_TaxMethod; } set { p_TaxMethod = value; } }

        private string p_PayMethod;
        public string PayMethod { get { return p_PayMethod; } set { p_PayMethod = value; } }

        private decimal p_Rate;
        public decimal Rate { get { return p_Rate; } set { p_Rate = value; } }

        /// <summary>
        /// Hours are double while amounts are decimal, and C# has no implicit conversion between
        /// them. For example, 40.0 hours at a Rate of 12.50m needs (decimal)RegHours * Rate, which
        /// gives 500.00m.
        /// </summary>
        private double p_RegHours;
        public double RegHours { get { return p_RegHours; } set { p_RegHours = value; } }

        private double p_OTHours;
        public double OTHours { get { return p_OTHours; } set { p_OTHours = value; } }

        private double p_DTHours;
        public double DTHours { get { return p_DTHours; } set { p_DTHours = value; } }

        private decimal p_RegAmount;
        public decimal RegAmount { get { return p_RegAmount; } set { p_RegAmount = value; } }

        private decimal p_OTAmount;
        public decimal OTAmount { get { return p_OTAmount; } set { p_OTAmount = value; } }

        private decimal p_DTAmount;
        public decimal DTAmount { get { return p_DTAmount; } set { p_DTAmount = value; } }

        private double p_PCNumber;
        public double PCNumber { get { return p_PCNumber; } set { p_PCNumber = value; } }

        private decimal p_PCAmount;
        public decimal PCAmount { get { return p_PCAmount; } set { p_PCAmount = value; } }

        /// <summary>
        /// TotalAmount is not computed from RegAmount, OTAmount, DTAmount or PCAmount; callers must
        /// keep it consistent themselves.
        /// </summary>
        private decimal p_TotalAmount;
        public decimal TotalAmount { get { return p_TotalAmount; } set { p_TotalAmount = value; } }

        /// <summary>
        /// A double, unlike the decimal Rate, so using it in money arithmetic also needs an
        /// explicit cast.
        /// </summary>
        private double p_WorkCompRate;
        public double WorkCompRate { get { return p_WorkCompRate; } set { p_WorkCompRate = value; } }

        private string p_StateCode;
        public string StateCode { get { return p_StateCode; } set { p_StateCode = value; } }

        private string p_SUICode;
        public string SUICode { get { return p_SUICode; } set { p_SUICode = value; } }

        private string p_LocalCode;
        public string LocalCode { get { return p_LocalCode; } set { p_LocalCode = value; } }

        private string p_OtherLocalCode;
        public string OtherLocalCode { get { return p_OtherLocalCode; } set { p_OtherLocalCode = value; } }

        private string p_DeptID;
        public string DeptID { get { return p_DeptID; } set { p_DeptID = value; } }

        private string p_JobCostID;
        public string JobCostID { get { return p_JobCostID; } set { p_JobCostID = value; } }

        private string p_PostID;
        public string PostID { get { return p_PostID; } set { p_PostID = value; } }

        private string p_Memo;
        public string Memo { get { return p_Memo; } set { p_Memo = value; } }
    }
}
