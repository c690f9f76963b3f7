/*
 * Reads the accounts-payable setup, system info, ledger detail and chart-of-accounts rows through
 * the shared db context and maps each row into a plain business object. All methods except
 * readChartOfAccounts first replace the db field with a new MyDatabaseContext built from
 * connectionString. readChartOfAccounts queries whatever context db already holds, so one of the
 * other reads must have set it. Nullable columns are mapped to false, 0 or an empty string. Any
 * exception is shown in a message box and not rethrown, so callers get null or a default object
 * instead.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {

        /// <summary>
        /// Both bounds are exclusive. With startAcct 1000 and endAcct 2000, accounts 1000 and 2000
        /// are left out and 1500 is kept. Only accountNumber is filled on each result.
        /// </summary>
        public List<ChartOfAccounts> readChartOfAccounts(float startAcct, float endAcct)
        {
            // Stays null when the query throws. Otherwise the result is a list, which may be
            // empty.
            List<ChartOfAccounts> chartOfAccounts = null;
            try
            {
                chartOfAccounts = db.GL_ChartOfAccounts
                    .Where(p => p.AccountNumber > startAcct &&
                    p.AccountNumber < endAcct)
                    .Select(p => new ChartOfAccounts { accountNumber = p.AccountNumber == null ? 0 : (float)p.AccountNumber })
                    .ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "GL_DB");
            }
            return chartOfAccounts;
        }

        public GroupChartOfAccounts readgGroupChartOfAccounts(long id)
        {
            GroupChartOfAccounts data = new GroupChartOfAccounts();

            try
            {
                // Reassigns the shared db field, so later calls made without their own context use
                // this one.
                db = new MyDatabaseContext(connectionString);

                var u = db.GL_GroupChartOfAccounts
                    .Where(p => (p.Id == id))
                    .FirstOrDefault();

                // When no row has this id, the caller gets the new, unfilled object. It differs
                // from a found row only in its default id.
                if (u != null)
                {
                    data.id = u.Id;
                    data.headerAccount = (float)u.HeaderAccount;
                    data.headerName = u.HeaderName;
                    // A null SubGroup is read as false.
                    if (!u.SubGroup.HasValue) 
                        data.subGroup = false;
                    else
                        data.subGroup = (bool)u.SubGroup;
                    data.totalAccount = (float)u.TotalAccount;
                    data.totalName = u.TotalName;
                    // consolidateThru keeps its default when the column is null.
                    if (u.ConsolidateThru.HasValue) data.consolidateThru = (float)u.ConsolidateThru;

                    
                }
            }
            catch (Exception ex) { MessageBox.Show(ex.Message, "readgGroupChartOfAccounts"); }

            return data;

        }

        public APSetup readAPSetup()
        {
            // This new object is returned only if the query throws. An empty AP_Setup table makes
            // FirstOrDefault return null.
            APSetup apSetup = new APSetup();
            try
            {
                db = new MyDatabaseContext(connectionString);

                // Only the first row is read. Null flags become false and null aging or projection
                // intervals become 0.
                apSetup = db.AP_Setup
                    .Select(p => new APSetup
                        {
                            accrualTransaction = p.AccrualTransaction ?? false,
                            cashTransaction = p.CashTransaction ?? false,
                            useVendorPaymentTerms = p.UseVendorPaymentTerms ?? false,
                            allowDuplicateInvoiceNumber = p.AllowDuplicateInvoiceNumber ?? false,
                            useCurrentDateForInvoiceDate = p.UseCurrentDateForInvoiceDate ?? false,
                            useCheckContinuationSheet = p.UseCheckContinuationSheet ?? false,
                            previewChecks = p.PreviewChecks ?? false,
                            useDiscount = p.UseDiscount ?? false,
                            agingInterval1 = p.AgingInterval1 ?? 0,
                            agingInterval2 = p.AgingInterval2 ?? 0,
                            agingInterval3 = p.AgingInterval3 ?? 0,
                            id = p.Id,
                            projectionInterval1 = p.ProjectionInterval1 ?? 0,
                            projectionInterval2 = p.ProjectionInterval2 ?? 0,
                            projectionInterval3 = p.ProjectionInterval3 ?? 0,
                            retainDisplayedPeriod = p.RetainDisplayedPeriod?? false,
                            idCoa = p.IdCoa == null ? 0 : p.IdCoa
                        }
                    )
                    .FirstOrDefault();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "GL_DB");
            }
            return apSetup;
        }

        public APSysInfo readApSysInfo()
        {
            // As in readAPSetup, this object is replaced by null when AP_SysInfo has no rows.
            APSysInfo apSysInfo = new APSysInfo();
            try
            {
                db = new MyDatabaseContext(connectionString);

                apSysInfo = db.AP_SysInfo
                    .Select(p => new APSysInfo
                    {
                        id = p.Id,
                        startDate = p.StartDate,
                        endDate = p.EndDate,
                        vendorName = p.VendorName == null ? string.Empty : p.VendorName,
                        lastAmountPaid = p.LastAmountPaid == null ?
                        0 : (decimal)p.LastAmountPaid
                    })
                    .FirstOrDefault();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "GL_DB");
            }
            return apSysInfo;
        }

        public APLedgerDetails ReadAPLedgerDetails(long idAPLedger)
        {
            APLedgerDetails aPLedgerDetails = new APLedgerDetails();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Only one detail row for the ledger is returned even when several match. With no
                // OrderBy, which row comes first is not fixed by this query. A null chart or
                // department id maps to 0.
                aPLedgerDetails = db.AP_LedgerDetails
                    .Where(p => p.IdAPLedger == idAPLedger)
                    .Select(p => new APLedgerDetails
                    {
                        amount = (decimal)p.Amount,
                        id = p.Id,
                        idAPLedger = (long)p.IdAPLedger,
                        idChartOfAccounts = p.IdChartOfAccounts == null ? 0 : (long)p.IdChartOfAccounts,
                        idDept = p.IdDept == null ? 0 : (long)p.IdDept
                    })
                    .FirstOrDefault();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "GL_DB");
            }
            return aPLedgerDetails;
        }

    }
}
