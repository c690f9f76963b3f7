/*
 * Tests of a company's first start, where the start's own prompts build the chart, and of the AP
 * entries list options and the check writing ticks. Clicks go through the X server's XTest
 * extension at screen positions, so they pass through the same hit testing a person's mouse would.
 * The first-start tests begin from an empty `Company` and answer each prompt in a callback, while
 * the others copy the seeded template through `WithChart`.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WindowsApplication_AP.Presentation_Layer;

namespace AP.Tests
{
    /// <summary>
    /// A new user's first start without the G/L setup, the AP entries list's Paid and All options
    /// and the check writing window's Pay ticks, clicked with the mouse where the screen shows them.
    /// </summary>
    [Collection("AP")]
    public class FirstStartEntriesListCheckTickTests
    {
        /// <summary>
        /// Xlib calls; `XOpenDisplay` with a null name opens the display named by the DISPLAY
        /// environment variable.
        /// </summary>
        [DllImport("libX11.so.6")] static extern IntPtr XOpenDisplay(IntPtr name);
        [DllImport("libX11.so.6")] static extern int XCloseDisplay(IntPtr display);
        /// <summary>
        /// In XTest, a screen of -1 means the screen the pointer is on, and a delay of 0 sends the
        /// event at once.
        /// </summary>
        [DllImport("libXtst.so.6")] static extern int XTestFakeMotionEvent(IntPtr display, int screen, int x, int y, ulong delay);
        [DllImport("libXtst.so.6")] static extern int XTestFakeButtonEvent(IntPtr display, uint button, bool press, ulong delay);

        /// <summary>A left click of the X server's mouse at a point of a control, landing on whatever the screen shows there.</summary>
        static void Click(Control c, Point p)
        {
            // XTest moves the pointer in screen coordinates, so the control-relative point is
            // converted first.
            Point s = c.PointToScreen(p);
            IntPtr display = XOpenDisplay(IntPtr.Zero);
            XTestFakeMotionEvent(display, -1, s.X, s.Y, 0);
            // Button 1 is the left button, and a press followed by a release makes one click.
            XTestFakeButtonEvent(display, 1, true, 0);
            XTestFakeButtonEvent(display, 1, false, 0);
            XCloseDisplay(display);
            // Pumping messages for 500 ms lets the window handle the fake events before the caller
            // asserts.
            DateTime end = DateTime.Now.AddMilliseconds(500);
            while (DateTime.Now < end) { Application.DoEvents(); System.Threading.Thread.Sleep(20); }
        }

        [Fact]
        public void FirstStart_DefaultChart_NoToTheGLSetupQuestion_OpensTheMainWindow()
        {
            // A bare `Company` has no database yet, so `Start` creates it and the start meets the
            // "No Chart of Accounts found" prompt.
            using (var co = new Company())
            {
                var seen = new System.Collections.Generic.HashSet<Type>();
                co.Start(f =>
                {
                    // Answering No to the question after the default chart skips the G/L setup,
                    // and the test then checks that the start still finishes.
                    if ((Company.Message(f) ?? "").StartsWith("The default chart of accounts has been created")) Company.Press(f, "No");
                    else if (Company.Message(f) == null && !seen.Add(f.GetType())) f.Close(); // a chart window left open: its save failed
                    else Company.DefaultChart(f);
                });

                // `Start` returns early if the main window was disposed during construction, so a
                // visible window means the start was not aborted.
                Assert.True(co.Main.Visible);
                using (var db = co.Context())
                {
                    // Even without the G/L setup, the year end is December: month "12", and a
                    // year-end close on 31 December of the current year.
                    Assert.Equal("12", db.GL_Setup.Single().BusinessYearEnd);
                    Assert.Equal(new DateTime(DateTime.Today.Year, 12, 31), db.GL_YearEndClose.Single().Date);
                }
            }
        }

        [Theory]
        [InlineData("rbTemplateCOA")]
        [InlineData("rbYourOwnCOA")]
        [InlineData("rbImportCOA")]
        public void FirstStart_ChartOfTheOption_NoToTheGLSetupQuestion_OpensTheMainWindow(string option)
        {
            using (var co = new Company())
            {
                // The company to import from is made, and its windows ended, before this start.
                if (option == "rbImportCOA")
                    using (var other = Company.WithChart())
                    {
                        // A business row with ID 02 in the other company's database gives the
                        // import window a company to choose.
                        using (var db = other.Context()) { db.Main_BusinessInfo.InsertOnSubmit(new Main_BusinessInfo { BusinessID = "02", BusinessName = "Other Co" }); db.SubmitChanges(); }
                        // The copy goes to co.Folder\02\MyDatabase.sdf, beside this company's own
                        // 01 folder under the same data path.
                        System.IO.Directory.CreateDirectory(System.IO.Path.Combine(co.Folder, "02"));
                        System.IO.File.Copy(other.DatabaseFile, System.IO.Path.Combine(co.Folder, "02", "MyDatabase.sdf"));
                    }
                // `seen` records each non-message window type the first time it appears; a second
                // appearance means the window stayed open, so it is closed instead of answered
                // again.
                var seen = new System.Collections.Generic.HashSet<Type>();
                // Message boxes ending in "?" are answered No, other message boxes OK, and the "No
                // Chart of Accounts found" prompt falls through to `DefaultChart`, which presses
                // Yes.
                co.Start(f =>
                {
                    string m = Company.Message(f);
                    if (m == null && !seen.Add(f.GetType())) f.Close(); // a window left open: the chart's save failed
                    else if (f is frmSetupCOAOptions) { Company.Field<RadioButton>(f, option).Checked = true; Company.Press(f, "btnOk"); }
                    else if (f is frmCreateCOAFromTemplates) { JobTests.Commit(f, "cmbCOATemplates", "cmbCOATemplates_SelectionChangeCommitted", 0); Company.Press(f, "btnSave"); }
                    else if (f is frmCreateYourOwnCOA) { Company.Press(f, "btnSetDefault"); Company.Press(f, "btnSave"); }
                    else if (f is frmImportAccounts) { JobTests.Commit(f, "cmbBusinessId", "cmbBusinessId_SelectionChangeCommitted", 0); Company.Press(f, "btnSave"); }
                    else if (m != null && !m.StartsWith("No Chart of Accounts found")) Company.Press(f, m.EndsWith("?") ? "No" : "OK");
                    else Company.DefaultChart(f);
                });

                Assert.True(co.Main.Visible);
                using (var db = co.Context())
                {
                    Assert.Equal("12", db.GL_Setup.Single().BusinessYearEnd);
                    Assert.Equal(new DateTime(DateTime.Today.Year, 12, 31), db.GL_YearEndClose.Single().Date);
                }
            }
        }

        [Fact]
        public void APEntries_PaidAndAllOptions_ListThePaidInvoiceAndBoth()
        {
            using (var co = Company.WithChart())
            {
                // INV-1 is paid before INV-2 exists, and the seeded checking account's last check
                // number is 1000, so its check is 1001.
                co.Invoice("INV-1", 7510, 100m, 10);
                co.PayAll();
                co.Invoice("INV-2", 7510, 250m, 10);
                co.Ribbon("btnAPEntries");
                var w = Company.Window<frmAPEntries>();
                var grid = Company.Field<C1FlexGrid>(w, "grdAPLedger");
                // Each row becomes "InvoiceNum" or "InvoiceNum/CheckNumber", joined by commas,
                // skipping header row 0.
                Func<string> listed = () => string.Join(",", Enumerable.Range(1, grid.Rows.Count - 1).Select(r => grid[r, "InvoiceNum"] + (grid[r, "CheckNumber"] == null ? "" : "/" + grid[r, "CheckNumber"])));

                // The list's default option shows only unpaid invoices.
                Assert.Equal("INV-2", listed());
                RadioButton paid = Company.Field<RadioButton>(w, "rbPaid"), all = Company.Field<RadioButton>(w, "rbALL");
                // The point lies 7 pixels from the left edge at mid-height, over the radio
                // button's circle.
                Click(paid, new Point(7, paid.Height / 2));
                Assert.Equal("INV-1/1001", listed());
                Click(all, new Point(7, all.Height / 2));
                Assert.Equal("INV-1/1001,INV-2", listed());
            }
        }

        [Fact]
        public void CheckWriting_TickingOneOfTwoInvoices_PaysThatOne()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 100m, 10);
                co.Invoice("INV-2", 7510, 250m, 12);
                co.Ribbon("btnCheckWriting");
                var w = Company.Window<frmAPCheckWriting>();
                var grid = Company.Field<C1FlexGrid>(w, "grdCheckWriting");
                int row = Enumerable.Range(1, grid.Rows.Count - 1).Single(r => (string)grid[r, "invoiceNo"] == "INV-2");
                // `CellRect` is non-public and gives the cell's rectangle in grid client
                // coordinates, whose centre is clicked.
                var cell = (Rectangle)typeof(C1FlexGrid).GetMethod("CellRect", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                    .Invoke(grid, new object[] { row, grid.Cols["selected"].Index });

                Click(grid, new Point(cell.X + cell.Width / 2, cell.Y + cell.Height / 2));
                // The timer answers No to printing checks, Yes to the "Once paid" confirmation and
                // OK to anything else.
                Company.Answering(f => Company.Press(f, (Company.Message(f) ?? "").StartsWith("Do you want to print checks") ? "No" : (Company.Message(f) ?? "").StartsWith("Once paid") ? "Yes" : "OK"),
                    () => Company.Press(w, "btnPaySelected"));

                using (var db = co.Context())
                {
                    // Only the ticked invoice is paid; INV-1, left unticked, stays unpaid.
                    Assert.True(db.AP_Ledger.Single(l => l.InvoiceNum == "INV-2").Paid);
                    Assert.False(db.AP_Ledger.Single(l => l.InvoiceNum == "INV-1").Paid);
                }
            }
        }
    }
}
