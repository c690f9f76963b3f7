/*
 * Three tests, each on a fresh company from `Company.WithChart`. Each test seeds rows straight
 * into the database, then drives one window through `Company`'s reflection helpers and its timer
 * that answers dialogs. Each then checks the database or the report's text, and disposing the
 * company deletes its folder.
 */
using System;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using WindowsApplication_AP;
using WindowsApplication_AP.Presentation_Layer;

namespace AP.Tests
{
    /// <summary>
    /// An edited invoice, an edited vendor and the aging report, each on input a person gives:
    /// the company database or the printed PDF read back.
    /// </summary>
    [Collection("AP")]
    public class EntryAndReportOptionTests
    {
        [Fact]
        public void APEntries_AnEditThatReplacesEveryLine_KeepsOnlyTheNewLine()
        {
            using (var co = Company.WithChart())
            {
                // The invoice is due in ten days, with one detail line of 250 on expense account
                // 7510.
                co.Invoice("INV-1", 7510, 250m, 10);

                co.Ribbon("btnAPEntries");
                var list = Company.Window<frmAPEntries>();
                var ledger = Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(list, "grdAPLedger");
                // Row 0 is the grid's header, so rows 1 to Count-1 are searched, and `Single`
                // fails unless exactly one row holds INV-1.
                ledger.Select(Enumerable.Range(1, ledger.Rows.Count - 1).Single(r => (string)ledger[r, "InvoiceNum"] == "INV-1"), 1);
                Company.Press(list, "btnUpdate");
                var edit = Company.Window<frmAddNewAPEntries>();
                var grd = Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(edit, "grd");
                // Selecting the first data row's Accounts cell makes that line the one the private
                // delete method removes, and the timer answers Yes to its confirmation.
                grd.Select(1, grd.Cols["Accounts"].Index);
                Company.Answering(f => Company.Press(f, "Yes"), () =>
                    edit.GetType().GetMethod("deleteOneRowFromGrid", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                        .Invoke(edit, new object[] { grd }));
                // Typing through the cell editor fires the grid's edit events, as a person's
                // typing would, so the window sees the new account and amount.
                Company.Type(grd, 1, "Accounts", "7520");
                Company.Type(grd, 1, "Amount", "250.00");
                Company.Answering(f => { if (Company.Message(f) != null) Company.Press(f, "OK"); }, () => Company.Press(edit, "btnOk"));

                using (var db = co.Context())
                {
                    // `Single` proves exactly one detail row is left, so the old 7510 line is gone
                    // and the 7520 line replaced it.
                    AP_LedgerDetails line = db.AP_LedgerDetails.Single();
                    Assert.Equal(db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 7520).Id, line.IdChartOfAccounts);
                    Assert.Equal(250m, line.Amount);
                }
            }
        }

        [Fact]
        public void Vendor_WithACreditLineOf1000OrMore_SavesAnEdit()
        {
            using (var co = Company.WithChart())
            {
                long vendorId;
                using (var db = co.Context())
                {
                    Main_Vendors vendor = db.Main_Vendors.Single();
                    vendorId = vendor.Id;
                    // The vendor's phone is emptied before the window loads it, so the save runs
                    // with a blank phone.
                    db.Main_AddressInfo.Single(a => a.Id == vendor.IdAddressInfo).Phone = "";
                    // The credit detail is 1500, above the test name's 1000, against AP account
                    // 2010.
                    db.Main_VendorDetails.InsertOnSubmit(new Main_VendorDetails { VendorID = vendorId, Credit = true, Amount = 1500m, ChartOfAccountsID = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 2010).Id, CreateDate = DateTime.Today });
                    db.SubmitChanges();
                }

                var w = new frmAddNewMainVendor(vendorId);
                w.Show();
                Company.Field<Control>(w, "txtComments").Text = "Pays monthly";
                string told = null;
                // `told` keeps the text of the first message box shown during the save and stays
                // null if none appears.
                Company.Answering(f => { told = told ?? Company.Message(f); if (Company.Message(f) != null) Company.Press(f, "OK"); }, () => Company.Press(w, "btnOK"));

                Assert.Null(told);
                using (var db = co.Context())
                {
                    Assert.Equal("Pays monthly", db.Main_Vendors.Single().Comments);
                    // Every detail row must still be the same 1500 credit after the save.
                    Assert.All(db.Main_VendorDetails.ToList(), d => { Assert.True(d.Credit); Assert.Equal(1500m, d.Amount); });
                }
            }
        }

        [Fact]
        public void AgingReport_TwoVendorsOfOneName_ShowEachInvoiceOnce()
        {
            using (var co = Company.WithChart())
            {
                // With dueInDays -20, the invoice fell due 20 days ago and is dated 30 days ago,
                // so both invoices are past due.
                co.Invoice("INV-1", 7510, 250m, -20);
                long second = co.Invoice("INV-2", 7520, 120.50m, -20);
                using (var db = co.Context())
                {
                    // The second vendor shares the name and the address but has its own VendorID.
                    var other = new Main_Vendors { VendorID = "V002", VendorName = "Acme Supplies", IdAddressInfo = db.Main_Vendors.Single().IdAddressInfo };
                    db.Main_Vendors.InsertOnSubmit(other);
                    db.SubmitChanges();
                    // INV-2 moves to V002, so each vendor of the same name owns one invoice.
                    db.AP_Ledger.Single(l => l.Id == second).IdVendor = other.Id;
                    db.SubmitChanges();
                }

                co.Ribbon("rbAgingReport");
                var w = Company.Window<frmAgingReportOptions>();
                string text = co.Report(() => Company.Press(w, "btnOk"));

                // The trailing space keeps a longer number such as INV-10 from matching, and
                // `Single` requires each invoice to appear exactly once.
                Assert.Single(Regex.Matches(text, @"INV-1 "));
                Assert.Single(Regex.Matches(text, @"INV-2 "));
            }
        }
    }
}
