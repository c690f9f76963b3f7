using System;
using System.Data.Linq.Mapping;
using System.Data.Linq;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Budget amount for one chart-of-accounts entry and department, by year and month.
    /// </summary>
    class BudgetTable
    {
        public BudgetTable()
        {
            year = 0;
            month = 0;
            // The yearly and monthly amounts are stored separately, and neither is derived from
            // the other in this record.
            yearlyAmount = 0;
            monthlyAmount = 0;
            // Zero ids mean not yet linked to an account or department.
            idCoa = 0;
            idDept = 0;
            // Zero marks a record that has no stored id yet.
            id = 0;
        }

        private int _year;
        public int year
        {
            get
            {
                return this._year;
            }
            set
            {
                this._year = value;
            }
        }

        private int _month;
        public int month
        {
            get
            {
                return this._month;
            }
            set
            {
                this._month = value;
            }
        }

        private decimal _yearlyAmount;
        public decimal yearlyAmount
        {
            get
            {
                return this._yearlyAmount;
            }
            set
            {
                this._yearlyAmount = value;
            }
        }

        private decimal _monthlyAmount;
        public decimal monthlyAmount
        {
            get
            {
                return this._monthlyAmount;
            }
            set
            {
                this._monthlyAmount = value;
            }
        }

        private Int64 _idCoa;
        public Int64 idCoa
        {
            get
            {
                return this._idCoa;
            }
            set
            {
                this._idCoa = value;
            }
        }

        private Int64 _idDept;
        public Int64 idDept
        {
            get
            {
                return this._idDept;
            }
            set
            {
                this._idDept = value;
            }
        }

        private Int64 _id;
        public Int64 id
        {
            get
            {
                return this._id;
            }
            set
            {
                this._id = value;
            }
        }
    }
}
