/*
 * Stores a memo, a checking-account ID, an invoice number, an optional invoice date and a record
 * ID as get/set properties over private backing fields, with defaults set in the constructor.
 */
using System;
using System.Windows.Forms;
using System.Xml.Serialization;

namespace WindowsApplication_GL.Business_Layer
{
    internal class GLCheckInfoTable
    {
        private string checkMemoValue;

        private long checkingAccountIDValue;

        private string invoiceNumberValue;

        /// <summary>
        /// Nullable, so an instance can carry no invoice date at all; the constructor starts it as
        /// null.
        /// </summary>
        private DateTime? invoiceDateValue;

        private long idValue;

        public string checkMemo
        {
            get
            {
                return checkMemoValue;
            }

            set
            {
                checkMemoValue = value;
            }
        }

        public long checkingAccountID
        {
            get
            {
                return checkingAccountIDValue;
            }

            set
            {
                checkingAccountIDValue = value;
            }
        }

        public string invoiceNumber
        {
            get
            {
                return invoiceNumberValue;
            }

            set
            {
                invoiceNumberValue = value;
            }
        }

        public DateTime? invoiceDate
        {
            get
            {
                return invoiceDateValue;
            }

            set
            {
                invoiceDateValue = value;
            }
        }

        public long id
        {
            get
            {
                return idValue;
            }

            set
            {
                idValue = value;
            }
        }

        /// <summary>
        /// Sets defaults through the properties. Both strings start empty rather than null, so
        /// reading checkMemo or invoiceNumber on a new instance gives "" until assigned. Both IDs
        /// start at 0.
        /// </summary>
        public GLCheckInfoTable()
        {
            checkMemo = string.Empty;
            checkingAccountID = 0L;
            invoiceNumber = string.Empty;
            invoiceDate = null;
            id = 0L;
        }
    }
}
