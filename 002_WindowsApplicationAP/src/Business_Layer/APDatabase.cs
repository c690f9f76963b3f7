/*
 * Reads and writes the accounts-payable ledger, vendor detail lines, the chart of accounts and the
 * general-ledger setup and year-end tables through a LINQ to SQL data context, plus one raw SQL
 * Server Compact command. Every method builds a new context from connectionString and stores it in
 * the shared db field, so whichever method ran last owns db. Failures inside the try blocks are
 * shown in a message box and then swallowed, so callers get a default instead of an exception: an
 * empty list, true from the emptiness checks, a blank or null object. Write methods copy
 * database-generated Ids back onto the caller's objects.
 */
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Shared across calls and replaced at the start of each method; WriteGLYearEndClose relies
        /// on GlYearEndCloseEmpty having replaced it before it queries for rows to delete.
        /// </summary>
        MyDatabaseContext db;
        private string connectionString;

        private List<MainVendor> vendors;
        private List<MainDepartments> depts;

        /// <summary>
        /// Returns the earliest InvoiceDate in AP_Ledger, or null when the table has no rows, the
        /// first row's date is null, or the query fails.
        /// </summary>
        public DateTime? GetSmallestDate()
        {
            APLedger ledger = new APLedger();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Sorting ascending and taking the first row gives the minimum. On an empty table
                // FirstOrDefault yields null, which overwrites the placeholder ledger so the null
                // check below returns null.
                var mvd = (from detail in db.AP_Ledger
                           orderby detail.InvoiceDate
                           select new APLedger()
                           {
                               invoiceDate = detail.InvoiceDate
                           }).FirstOrDefault();
                ledger = mvd;

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }


            if (ledger != null && ledger.invoiceDate != null)
            {
                return ledger.invoiceDate.Value;
            }
            else
            {
                return null;
            }

        }

        /// <summary>
        /// Returns an empty list if the query throws, so callers cannot tell an error from a ledger
        /// without invoice numbers.
        /// </summary>
        public List<string> GetAllInvoiceNumbers()
        {
            List<string> returnList = new List<string>();
            try
            {
                db = new MyDatabaseContext(connectionString);

                // Rows whose InvoiceNum is the empty string are filtered out. Duplicates are kept,
                // one entry per ledger row.
                returnList = (from detail in db.AP_Ledger
                                  where detail.InvoiceNum != string.Empty
                                  select detail.InvoiceNum).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

            return returnList;
        }

        /// <summary>
        /// True means no rows. An exception also ends at the final return true after the message
        /// box, so a failed query reads as an empty ledger.
        /// </summary>
        public bool apLedgerEmpty()
        {

            try
            {
                db = new MyDatabaseContext(connectionString);

                var mvd = from detail in db.AP_Ledger
                          select detail;
                // Any() is translated to an existence check, so no rows are loaded.
                if (mvd.Any())
                {
                    return false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            return true;
        }

        /// <summary>
        /// Same contract as apLedgerEmpty, for GL_GroupChartOfAccounts: true on no rows or on
        /// error.
        /// </summary>
        public bool gcoaEmpty()
        {

            try
            {
                db = new MyDatabaseContext(connectionString);

                var mvd = from detail in db.GL_GroupChartOfAccounts
                          select detail;
                if (mvd.Any())
                {
                    return false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            return true;
        }

        /// <summary>
        /// Clears both chart tables. Chart rows, which carry IdGroup, are deleted and submitted
        /// before the group rows.
        /// </summary>
        public void EmptyGLRangeOfAccounts()
        {

            try
            {
                db = new MyDatabaseContext(connectionString);

                var chart = from detail in db.GL_ChartOfAccounts
                            select detail;
                if (chart != null)
                    db.GL_ChartOfAccounts.DeleteAllOnSubmit(chart);
                // Each SubmitChanges commits separately. If the group delete fails, the chart rows
                // stay deleted.
                db.SubmitChanges();


                var gcoa = from detail in db.GL_GroupChartOfAccounts
                           select detail;

                db.GL_GroupChartOfAccounts.DeleteAllOnSubmit(gcoa);
                db.SubmitChanges();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Sends a DBCC CHECKIDENT RESEED for GL_GroupChartOfAccounts over a direct
        /// SqlCeConnection, outside the data context, so the table's identity numbering is set back
        /// to the seed 1.
        /// </summary>
        public void ResetPKtoGLGroupChartOfAccounts()
        {
            System.Data.SqlServerCe.SqlCeConnection cn = null;
            try
            {
                cn = new System.Data.SqlServerCe.SqlCeConnection(connectionString);
                cn.Open();
                System.Data.SqlServerCe.SqlCeCommand cmd = new System.Data.SqlServerCe.SqlCeCommand
                        ("DBCC CHECKIDENT (GL_GroupChartOfAccounts, RESEED, 1);", cn);
                cmd.ExecuteNonQuery();


                cn.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Inserts one Main_VendorDetails row per item, in list order, and writes each generated Id
        /// back into the matching list item.
        /// </summary>
        public void WriteMainVendorDetails(List<MainVendorDetails> mainVendorDetails)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                // Opening the connection explicitly keeps one connection open across the many
                // SubmitChanges calls below, instead of one open and close per submit. The finally
                // block closes it.
                db.Connection.Open();



                Main_VendorDetails mvd;
                for (int i = 0; i < mainVendorDetails.Count; i++)
                {

                    mvd = new Main_VendorDetails();


                    // A zero foreign-key id means "none". The property is left unassigned, so the
                    // row keeps whatever the entity's default for that column is.
                    if (mainVendorDetails[i].chartOfAccountsId != 0)
                        mvd.ChartOfAccountsID = mainVendorDetails[i].chartOfAccountsId;

                    // Rounded to two decimals with Math.Round's default to-even rule: for a
                    // decimal amount, 10.125 becomes 10.12 and 10.135 becomes 10.14.
                    mvd.Amount = Math.Round(mainVendorDetails[i].amount, 2);

                    mvd.Credit = mainVendorDetails[i].credit;


                    if (mainVendorDetails[i].departmentID != 0)
                        mvd.DepartmentID = mainVendorDetails[i].departmentID;

                    mvd.Id = mainVendorDetails[i].id;

                    if (mainVendorDetails[i].vendorID != 0)
                        mvd.VendorID = mainVendorDetails[i].vendorID;

                    mvd.CreateDate = mainVendorDetails[i].createDate;

                    db.Main_VendorDetails.InsertOnSubmit(mvd);
                    // Submitting inside the loop is what makes the generated key available on mvd
                    // before the next item. If item 3 of 5 fails, items 1 and 2 are already stored
                    // and carry their new Ids, while items 3 to 5 keep their old ones.
                    db.SubmitChanges();

                    mainVendorDetails[i].id = mvd.Id;

                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                db.Connection.Close();
            }
        }



        /// <summary>
        /// Builds every entity first and inserts them all in a single SubmitChanges, so either the
        /// whole batch is stored or, on an error, none of it.
        /// </summary>
        public void WriteGLChartOfAccounts(List<ChartOfAccounts> coas)
        {

            List<GL_ChartOfAccounts> chart = new List<GL_ChartOfAccounts>();
            GL_ChartOfAccounts coa = null;

            try
            {
                db = new MyDatabaseContext(connectionString);

                db.Connection.Open();


                foreach (ChartOfAccounts temp in coas)
                {
                    coa = new GL_ChartOfAccounts();

                    coa.AccountActive = temp.accountActive;
                    coa.AccountCashFlow = temp.accountCashFlow;
                    // The value goes through its string form into a double. For example 1010
                    // becomes "1010" and then 1010.0. Both conversions use the current culture, so
                    // the decimal separator matches on the way back.
                    string conToD = temp.accountConsolidateThru.ToString();
                    coa.AccountConsolidateThru = Convert.ToDouble(conToD);
                    coa.AccountName = temp.accountName;
                    string accNum = temp.accountNumber.ToString();
                    coa.AccountNumber = Convert.ToDouble(accNum);
                    coa.IdGroup = temp.idGroup;
                    // The stored column is a short, so accountType values outside the short range
                    // do not fit the cast.
                    coa.AccountType = (short)(temp.accountType);

                    chart.Add(coa);

                }

                db.GL_ChartOfAccounts.InsertAllOnSubmit(chart);
                db.SubmitChanges();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                db.Connection.Close();
            }
        }


        /// <summary>
        /// Returns null only when GL_Setup has no rows. Otherwise it returns a GLSetup filled from
        /// the table. On an exception it returns the object as filled up to the failing field.
        /// </summary>
        public GLSetup ReadGLSetup()
        {
            GLSetup gLSetup = new GLSetup();
            try
            {
                db = new MyDatabaseContext(connectionString);

                db.Connection.Open();

                var mvd = from detail in db.GL_Setup
                          select detail;
                if (mvd.Count() == 0)
                    return null;

                // With several rows, each one overwrites the fields, so the last row read wins.
                foreach (GL_Setup temp in mvd)
                {
                    // .Value throws InvalidOperationException when the column is null. That lands
                    // in the catch, leaving this and later fields at their defaults.
                    gLSetup.autoNumberVendors = temp.AutoNumberVendors.Value;
                    gLSetup.BSNetProfitOrLoss = temp.BSNetProfitOrLoss;
                    gLSetup.businessYearEnd = temp.BusinessYearEnd;
                    gLSetup.checkUnpostedItems = temp.CheckUnpostedItems.Value;
                    gLSetup.closingStatement = temp.ClosingStatement;
                    gLSetup.creditFirstByDefault = temp.CreditFirstByDefault.Value;
                    gLSetup.EFTPSPinNumber = temp.EFTPSPinNumber;
                    gLSetup.endCostAcctCR = temp.EndCostAcct_CR;
                    gLSetup.endInventoryAcctCR = temp.EndInventoryAcct_CR;
                    gLSetup.endSalesAcctCR = temp.EndSalesAcct_CR;
                    gLSetup.extraDescriptionOnGL = temp.ExtraDescriptionOnGL.Value;
                    gLSetup.extraDescriptionOnJournals = temp.ExtraDescriptionOnJournals.Value;
                    gLSetup.id = temp.Id;
                    gLSetup.numericSortVendors = temp.NumericSortVendors.Value;
                    gLSetup.open3 = temp.Open3;
                    gLSetup.open4 = temp.Open4;
                    gLSetup.open5 = temp.Open5;
                    // Single quotes are stripped from the stored page-break lists. A null column
                    // would throw here and end the copy at this field.
                    gLSetup.pageBreakAfterAccounts = temp.PageBreakAfterAccounts.Replace("'", string.Empty);
                    gLSetup.pageBreakAfterAccountsSS = temp.PageBreakAfterAccountsSS.Replace("'", string.Empty);
                    gLSetup.pageBreakAfterGrossProfitPL = temp.PageBreakAfterGrossProfitPL.Value;
                    gLSetup.pageBreakAfterOperIncomePL = temp.PageBreakAfterOperIncomePL.Value;
                    gLSetup.pageBreakAfterTotalAssetsBS = temp.PageBreakAfterTotalAssetsBS.Value;
                    gLSetup.PLSGrossProfit = temp.PLSGrossProfit;
                    gLSetup.PLSNetIncomeOrLoss = temp.PLSNetIncomeOrLoss;
                    gLSetup.PLSNetOperIncome = temp.PLSNetOperIncome;
                    gLSetup.preparedBy = temp.PreparedBy;
                    gLSetup.printInventoryPL = temp.PrintInventoryPL.Value;
                    gLSetup.reportHeader1 = temp.ReportHeader1;
                    gLSetup.reportHeader2 = temp.ReportHeader2;
                    gLSetup.reportHeader3 = temp.ReportHeader3;
                    gLSetup.reportHeader4 = temp.ReportHeader4;
                    gLSetup.separateDepositAmounts = temp.SeparateDepositAmounts.Value;
                    gLSetup.startCostAcctCR = temp.StartCostAcct_CR;
                    gLSetup.startInventoryAcctCR = temp.StartInventoryAcct_CR;
                    gLSetup.startSalesAcctCR = temp.StartSalesAcct_CR;
                    gLSetup.suppressDeptCodesOnGL = temp.SuppressDeptCodesOnGL.Value;
                    gLSetup.useAnnualBudget = temp.UseAnnualBudget.Value;
                    gLSetup.useGrossPercentage = temp.UseGrossPercentage.Value;
                    gLSetup.useSpecialSymbols = temp.UseSpecialSymbols.Value;
                    gLSetup.yearlyBudgets = temp.YearlyBudgets.Value;
                    gLSetup.retainedDisplayedPeriod = temp.RetainedDisplayedPeriod.Value;
                    gLSetup.truncateCentsOnBalanceSheet = temp.TruncateCentsOnBalanceSheet.Value;
                    gLSetup.previewChecksOnTheScreen = temp.PreviewChecksOnTheScreen.Value;
                    gLSetup.retainedMonth = temp.RetainedMonth;
                    gLSetup.retainedYear = temp.RetainedYear;
                    // Unlike the other flags, a null in this column is read as false instead of
                    // throwing.
                    if (temp.DoNotIncrementCheckNumberInGL == null)
                        gLSetup.doNotIncrementGlEntryCheck = false;
                    else
                        gLSetup.doNotIncrementGlEntryCheck = temp.DoNotIncrementCheckNumberInGL.Value;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                db.Connection.Close();
            }

            return gLSetup;
        }

        /// <summary>
        /// Returns the first GL_YearEndClose row projected into a GLYearEndCloseTable. Returns null
        /// when the table is empty, and the blank initial object when the query throws.
        /// </summary>
        public GLYearEndCloseTable ReadGLYearEndClose()
        {
            GLYearEndCloseTable yearEnd = new GLYearEndCloseTable();

            try
            {
                db = new MyDatabaseContext(connectionString);

                db.Connection.Open();

                var vcod = (from detail in db.GL_YearEndClose
                            select new GLYearEndCloseTable()
                            {
                                date = detail.Date,
                                dateStamp = detail.DateStamp,
                                password = detail.Password,
                                id = detail.Id
                            }).FirstOrDefault();
                yearEnd = vcod;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                db.Connection.Close();
            }

            return yearEnd;
        }

        /// <summary>
        /// Keeps the table at one row: any existing rows are deleted, then the given values are
        /// inserted, and the new Id is copied to yearEndClose.id.
        /// </summary>
        public void WriteGLYearEndClose(GLYearEndCloseTable yearEndClose)
        {
            db = new MyDatabaseContext(connectionString);

            // This call replaces db with its own context, and the delete below is queued and
            // submitted on that context. The delete step sits outside the try, so a failure here
            // propagates to the caller, and an error inside the check counts as empty and skips
            // the delete.
            if (!GlYearEndCloseEmpty())
            {
                var delete = from detail in db.GL_YearEndClose
                             select detail;

                db.GL_YearEndClose.DeleteAllOnSubmit(delete);
                db.SubmitChanges();
            }

            GL_YearEndClose yearEnd = new GL_YearEndClose();

            try
            {
                // A fresh context is used for the insert, separate from the one that tracked the
                // deletions.
                db = new MyDatabaseContext(connectionString);

                yearEnd.Date = yearEndClose.date;
                yearEnd.DateStamp = yearEndClose.dateStamp;
                yearEnd.Password = yearEndClose.password;

                db.GL_YearEndClose.InsertOnSubmit(yearEnd);
                db.SubmitChanges();

                yearEndClose.id = yearEnd.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// True when GL_YearEndClose has no rows, and also when the query throws.
        /// </summary>
        public bool GlYearEndCloseEmpty()
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                var mvd = from detail in db.GL_YearEndClose
                          select detail;
                if (mvd.Any())
                {
                    return false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            return true;
        }

        /// <summary>
        /// Updates existing Main_VendorDetails rows matched by Id. Items whose Id matches no row
        /// are passed over without error.
        /// </summary>
        public void UpdateMainVendorDetails(List<MainVendorDetails> mainVendorDetails)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                db.Connection.Open();

                foreach (MainVendorDetails mainVendorDetail in mainVendorDetails)
                {
                    var read = from detail in db.Main_VendorDetails
                               where detail.Id == mainVendorDetail.id
                               select detail;

                    // Each item's changes are submitted before the next item is read, so an
                    // exception part way leaves earlier items saved.
                    if (read != null)
                    {
                        foreach (Main_VendorDetails temp in read)
                        {
                            // As on insert, zero chart and department ids leave the stored values
                            // unchanged. VendorID, by contrast, is always overwritten, including
                            // with 0.
                            if (mainVendorDetail.chartOfAccountsId != 0)
                                temp.ChartOfAccountsID = mainVendorDetail.chartOfAccountsId;

                            temp.Amount = Math.Round(mainVendorDetail.amount, 2);

                            temp.Credit = mainVendorDetail.credit;


                            if (mainVendorDetail.departmentID != 0)
                                temp.DepartmentID = mainVendorDetail.departmentID;

                            temp.Id = mainVendorDetail.id;

                            temp.VendorID = mainVendorDetail.vendorID;

                            temp.CreateDate = mainVendorDetail.createDate;

                            // ChangedDate is only set here, on update, while CreateDate is copied
                            // from the caller on both insert and update.
                            temp.ChangedDate = mainVendorDetail.changeDate;
                        }
                        db.SubmitChanges();

                    }

                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                db.Connection.Close();
            }
        }
    }
}
