/*
 * Carries one ledger entry's values: its date, check number, description, amount, cleared and
 * credit flags, account number and entry type. It also holds long ids for the ledger, its detail
 * row, chart of accounts, journal, vendor and department, and the constructor gives each a blank
 * start.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    class GLFilterTable
    {
        public DateTime? entryDate { get; set; }
        public string checkNumber { get; set; }
        public string description { get; set; }
        public decimal ledgerAmount { get; set; }
        public Boolean cleared { get; set; }
        public Boolean credit { get; set; }
        public float acctNum { get; set; }
        public int ledgerTypeEntries { get; set; }
        public long idLedger { get; set; }
        public long idLedgerDetails { get; set; }
        public long idChartOfAccounts { get; set; }
        public long idJournal { get; set; }
        public long idVendor { get; set; }
        public long idDept { get; set; }

        public GLFilterTable()
        {
            // new DateTime?() is null, so an unset entry date stays distinct from any real date.
            entryDate = new DateTime?();
            checkNumber = string.Empty;
            description = string.Empty;
            ledgerAmount = 0;
            cleared = false;
            credit = false;
            acctNum = 0;
            ledgerTypeEntries =0;
            idLedger = 0;
            idLedgerDetails =0;
            idChartOfAccounts = 0;
            idJournal = 0;
            idVendor = 0;
            idDept = 0;
        }
    }
}
