/*
 * Saves edited address, vendor and general-ledger setup records through LINQ to SQL, and reads the
 * business header row and the group chart of accounts into plain objects for the forms. Each
 * method replaces the class's db field with a new context, finds rows by id, copies values across
 * and calls SubmitChanges, or projects rows into result objects. The update methods use the
 * class's connectionString field, while the two readers use a connection string passed in.
 * Exceptions are shown in a message box and not rethrown, so callers only see a default result
 * such as -1, null or a shorter list.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Linq;
using System.Dynamic;
using System.Linq;
using System.Linq.Expressions;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    internal partial class APDatabase
    {
        /// <summary>
        /// Finds the address row whose Id matches the given id and overwrites all its columns. If
        /// no row matches, nothing is written and no message is shown, so the caller cannot tell a
        /// missing row from a saved one.
        /// </summary>
        public void UpdateMainAddressInfo(MainAddressInfo mainAddressInfoTable)
        {
            try
            {
                // The connection is opened explicitly here so that the Close in the finally block
                // matches this Open.
                db = new MyDatabaseContext(connectionString);
                db.Connection.Open();

                Main_AddressInfo mainAddressInfo = db.Main_AddressInfo.Where(q => q.Id == mainAddressInfoTable.id).FirstOrDefault();

                if (mainAddressInfo != null)
                {
                    mainAddressInfo.Address1 = mainAddressInfoTable.address1;
                    mainAddressInfo.Address2 = mainAddressInfoTable.address2;
                    mainAddressInfo.City = mainAddressInfoTable.city;
                    mainAddressInfo.ContactPerson = mainAddressInfoTable.contactPerson;
                    mainAddressInfo.Email = mainAddressInfoTable.email;
                    mainAddressInfo.Fax = mainAddressInfoTable.fax;
                    // Id is set to the same value the row was matched on, so the key does not
                    // actually change.
                    mainAddressInfo.Id = mainAddressInfoTable.id;
                    mainAddressInfo.Phone = mainAddressInfoTable.phone;
                    mainAddressInfo.State = mainAddressInfoTable.state;
                    mainAddressInfo.Zip = mainAddressInfoTable.zip;
                    mainAddressInfo.CreateDate = mainAddressInfoTable.createdDate;
                    mainAddressInfo.ChangedDate = mainAddressInfoTable.changedDate;

                    // SubmitChanges runs only inside the null check, so it persists the property
                    // changes the context tracked on the loaded entity.
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                // The error is shown and swallowed, and execution then falls through to the
                // finally block, which closes the connection.
                MessageBox.Show(ex.Message, "Error!");
            }
            finally
            {
                db.Connection.Close();
            }
        }

        /// <summary>
        /// Updates every vendor row whose Id matches, whether there are zero, one or several, using
        /// the same copy-every-column approach as the address update.
        /// </summary>
        public void UpdateMainVendors(MainVendor mainVendorsTable)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                db.Connection.Open();

                // The query is deferred; it only runs when the foreach enumerates it on the
                // connection opened above.
                IQueryable<Main_Vendors> mainVendors = db.Main_Vendors.Where(q => q.Id == mainVendorsTable.id);

                // Rows returned by enumeration are tracked by the context, so the assignments in
                // this loop are picked up by the SubmitChanges call below.
                foreach (Main_Vendors mainVendor in mainVendors)
                {
                    mainVendor.AccountNumber = mainVendorsTable.accountNumber;
                    mainVendor.BoxNumber1099 = mainVendorsTable.boxNumber1099;
                    mainVendor.Comments = mainVendorsTable.comments;
                    mainVendor.DaysForDiscount = mainVendorsTable.numberOfDaysForDiscount;
                    mainVendor.DiscountPercentage = mainVendorsTable.discountPercentage;
                    mainVendor.PaymentTermsDays = mainVendorsTable.paymentTerms;
                    mainVendor.FederalID = mainVendorsTable.federalId;
                    mainVendor.Id = mainVendorsTable.id;
                    mainVendor.IdAddressInfo = mainVendorsTable.idAddressInfo;
                    mainVendor.Type1099 = mainVendorsTable.type1099;
                    mainVendor.VendorID = mainVendorsTable.vendorID;
                    mainVendor.VendorName = mainVendorsTable.vendorName;
                    mainVendor.CreateDate = mainVendorsTable.createDate;
                    mainVendor.ChangedDate = mainVendorsTable.changeDate;
                }

                // This call also runs when no row matched, and in that case it has no changes to
                // send.
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error!");
            }
            finally
            {
                db.Connection.Close();
            }
        }

        /// <summary>
        /// Returns 0 after the lookup whether or not a setup row with this id exists, and -1 only
        /// when an exception is caught. It does not open the connection explicitly; the context
        /// opens and closes it for the query and the submit.
        /// </summary>
        public int UpdateGLSetup(GLSetup glSetupTable)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                GL_Setup glSetup = db.GL_Setup.Where(q => q.Id == glSetupTable.id).FirstOrDefault();

                if (glSetup != null)
                {
                    glSetup.AutoNumberVendors = glSetupTable.autoNumberVendors;
                    glSetup.BSNetProfitOrLoss = glSetupTable.BSNetProfitOrLoss;
                    glSetup.BusinessYearEnd = glSetupTable.businessYearEnd;
                    glSetup.CheckUnpostedItems = glSetupTable.checkUnpostedItems;
                    glSetup.ClosingStatement = glSetupTable.closingStatement;
                    glSetup.CreditFirstByDefault = glSetupTable.creditFirstByDefault;
                    glSetup.EFTPSPinNumber = glSetupTable.EFTPSPinNumber;
                    glSetup.EndCostAcct_CR = glSetupTable.endCostAcctCR;
                    glSetup.EndInventoryAcct_CR = glSetupTable.endInventoryAcctCR;
                    glSetup.EndSalesAcct_CR = glSetupTable.endSalesAcctCR;
                    glSetup.ExtraDescriptionOnGL = glSetupTable.extraDescriptionOnGL;
                    glSetup.ExtraDescriptionOnJournals = glSetupTable.extraDescriptionOnJournals;
                    glSetup.NumericSortVendors = glSetupTable.numericSortVendors;
                    glSetup.Open3 = glSetupTable.open3;
                    glSetup.Open4 = glSetupTable.open4;
                    glSetup.Open5 = glSetupTable.open5;
                    glSetup.PageBreakAfterAccounts = glSetupTable.pageBreakAfterAccounts;
                    glSetup.PageBreakAfterAccountsSS = glSetupTable.pageBreakAfterAccountsSS;
                    glSetup.PageBreakAfterGrossProfitPL = glSetupTable.pageBreakAfterGrossProfitPL;
                    glSetup.PageBreakAfterOperIncomePL = glSetupTable.pageBreakAfterOperIncomePL;
                    glSetup.PageBreakAfterTotalAssetsBS = glSetupTable.pageBreakAfterTotalAssetsBS;
                    glSetup.PLSGrossProfit = glSetupTable.PLSGrossProfit;
                    glSetup.PLSNetIncomeOrLoss = glSetupTable.PLSNetIncomeOrLoss;
                    glSetup.PLSNetOperIncome = glSetupTable.PLSNetOperIncome;
                    glSetup.PreparedBy = glSetupTable.preparedBy;
                    glSetup.PrintInventoryPL = glSetupTable.printInventoryPL;
                    glSetup.ReportHeader1 = glSetupTable.reportHeader1;
                    glSetup.ReportHeader2 = glSetupTable.reportHeader2;
                    glSetup.ReportHeader3 = glSetupTable.reportHeader3;
                    glSetup.ReportHeader4 = glSetupTable.reportHeader4;
                    glSetup.SeparateDepositAmounts = glSetupTable.separateDepositAmounts;
                    glSetup.StartCostAcct_CR = glSetupTable.startCostAcctCR;
                    glSetup.StartInventoryAcct_CR = glSetupTable.startInventoryAcctCR;
                    glSetup.StartSalesAcct_CR = glSetupTable.startSalesAcctCR;
                    glSetup.SuppressDeptCodesOnGL = glSetupTable.suppressDeptCodesOnGL;
                    glSetup.UseAnnualBudget = glSetupTable.useAnnualBudget;
                    glSetup.UseGrossPercentage = glSetupTable.useGrossPercentage;
                    glSetup.UseSpecialSymbols = glSetupTable.useSpecialSymbols;
                    glSetup.YearlyBudgets = glSetupTable.yearlyBudgets;
                    glSetup.Id = glSetupTable.id;
                    glSetup.RetainedDisplayedPeriod = glSetupTable.retainedDisplayedPeriod;
                    glSetup.TruncateCentsOnBalanceSheet = glSetupTable.truncateCentsOnBalanceSheet;
                    glSetup.PreviewChecksOnTheScreen = glSetupTable.previewChecksOnTheScreen;
                    glSetup.RetainedMonth = glSetupTable.retainedMonth;
                    glSetup.RetainedYear = glSetupTable.retainedYear;
                    // The source property doNotIncrementGlEntryCheck maps to a column with a
                    // different name, so a rename on either side must keep this pairing.
                    glSetup.DoNotIncrementCheckNumberInGL = glSetupTable.doNotIncrementGlEntryCheck;
                    db.SubmitChanges();
                }
                return 0;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error!");
                return -1;
            }

        }

        /// <summary>
        /// Projects the first Main_BusinessInfo row, with no ordering applied. Returns null when
        /// the table is empty (FirstOrDefault) and also when an exception is caught, so callers
        /// must handle null in both cases.
        /// </summary>
        public MainBusinessInfo ReadMainBusinessInfo(string stringConnection)
        {
            try
            {
                db = new MyDatabaseContext(stringConnection);

                // The projection is translated to SQL and only the listed columns are fetched.
                // Null id columns become 0; for example, a row whose IdAddressInfo is null yields
                // idAddressInfo = 0, not an exception.
                MainBusinessInfo mBusinessInfo = db.Main_BusinessInfo
                                                   .Select(b => new MainBusinessInfo
                                                   {
                                                       businessID = b.BusinessID,
                                                       federalID = b.FederalID,
                                                       businessName = b.BusinessName,
                                                       ownerName = b.OwnerName,
                                                       id = b.Id == null ? 0 : b.Id,
                                                       idAddressInfo = b.IdAddressInfo == null ? 0 : (long)b.IdAddressInfo,
                                                       customerOwner = b.CustomerOwner
                                                   })
                                                   .FirstOrDefault();

                return mBusinessInfo;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error!");
            }
            return null;
        }

        /// <summary>
        /// The connectionString parameter hides the class field of the same name, so this read uses
        /// the caller's database. Groups are returned in ascending Id order.
        /// </summary>
        public List<GroupChartOfAccounts> ReadGLGroupChartOfAccounts(string connectionString)
        {
            GroupChartOfAccounts groupChart;
            List<GroupChartOfAccounts> lGroupChart = new List<GroupChartOfAccounts>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // The anonymous projection limits the query to the seven columns copied below. It
                // executes lazily when the foreach starts.
                var glGroupChartOfAccounts = db.GL_GroupChartOfAccounts
                    .OrderBy(o => o.Id)
                    .Select(m => new
                    {
                        m.Id,
                        m.TotalName,
                        m.HeaderName,
                        m.HeaderAccount,
                        m.TotalAccount,
                        m.SubGroup,
                        m.ConsolidateThru,
                    });

                foreach (var d in glGroupChartOfAccounts)
                {
                    // A new object is created for each row so that the list entries do not share
                    // state.
                    groupChart = new GroupChartOfAccounts();
                    groupChart.id = d.Id;
                    groupChart.headerName = d.HeaderName;
                    groupChart.totalName = d.TotalName;
                    // The header and total account values are converted to float for the
                    // GroupChartOfAccounts fields.
                    groupChart.headerAccount = (float)d.HeaderAccount;
                    groupChart.totalAccount = (float)d.TotalAccount;
                    // When SubGroup or ConsolidateThru is null, the field keeps whatever value a
                    // new GroupChartOfAccounts starts with.
                    if (d.SubGroup != null) groupChart.subGroup = (bool)d.SubGroup;
                    if (d.ConsolidateThru != null) groupChart.consolidateThru = (float)d.ConsolidateThru;
                    lGroupChart.Add(groupChart);
                }
            }
            catch (Exception ex)
            {
                // After an error, the list still holds the rows added before the failure, so the
                // caller may receive a partial chart instead of null.
                MessageBox.Show(ex.Message, "Error!");
            }

            return lGroupChart;
        }

    }
}
