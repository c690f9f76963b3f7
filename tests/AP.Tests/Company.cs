using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using WindowsApplication_AP;

namespace AP.Tests
{
    /// <summary>
    /// A throw-away company for the AP jobs: its database made by the program's start, the main
    /// window opened with the six arguments the start passes, and helpers that work the windows a
    /// job opens the way a person would (type into the fields, click the buttons, answer the
    /// message boxes).
    /// </summary>
    public sealed class Company : IDisposable
    {
        public const string Version = "2.22";
        public readonly string Folder = Path.Combine(Path.GetTempPath(), "tap-" + Guid.NewGuid().ToString("N"));
        public string DataPath => Folder + Path.DirectorySeparatorChar;
        public string DatabaseFile => Path.Combine(Folder, "01", "MyDatabase.sdf");
        public string ConnectionString => "Data Source=" + DatabaseFile + ";";
        public frmAPMain Main { get; private set; }

        static string template;

        /// <summary>
        /// The registration an install leaves, from which the program finds its own folder (its
        /// report layouts and chart templates): here, the folder the tests run the program from.
        /// </summary>
        static Company()
        {
            using (var key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\Classes\app.ap\Shell\Open\Command"))
                key.SetValue("cmd", Path.GetDirectoryName(typeof(frmAPMain).Assembly.Location));
        }

        /// <summary>
        /// A company whose chart of accounts was made by the start's own prompt (the default chart,
        /// G/L setup with a December year end), with an AP account, accrual posting, a vendor and a
        /// checking account. The first company is built through the windows; later ones copy it.
        /// </summary>
        public static Company WithChart()
        {
            var co = new Company();
            if (template == null)
            {
                co.Start(DefaultChart);
                co.Main.Close();
                co.Seed();
                template = Path.Combine(Path.GetTempPath(), "tap-template-" + Guid.NewGuid().ToString("N") + ".sdf");
                File.Copy(co.DatabaseFile, template);
                AppDomain.CurrentDomain.ProcessExit += (s, e) => File.Delete(template);
            }
            else
            {
                Directory.CreateDirectory(Path.GetDirectoryName(co.DatabaseFile));
                File.Copy(template, co.DatabaseFile);
            }
            co.Start(f => { });
            return co;
        }

        /// <summary>The program's start: the database from the data model when absent, then the main window.</summary>
        public void Start(Action<Form> answer, string version = Version)
        {
            typeof(frmAPMain).Assembly.GetType("WindowsApplication_AP.Program")
                .GetMethod("CreateCompanyDatabase", BindingFlags.NonPublic | BindingFlags.Static)
                .Invoke(null, new object[] { ConnectionString });
            Answering(answer, () => Main = new frmAPMain("01", ConnectionString, "1", DataPath, "12/31/2099", version));
            if (Main.IsDisposed) return;
            Main.Show();
            Application.DoEvents();
        }

        /// <summary>Answers the start's chart of accounts prompt with the default chart and a December year end.</summary>
        public static void DefaultChart(Form f)
        {
            if ((Message(f) ?? "").StartsWith("No Chart of Accounts found")) Press(f, "Yes");
            else if (f.GetType().Name == "frmSetupCOAOptions") Press(f, "btnOk");
            else if (f.GetType().Name == "frmCreateDefaultCOA") Press(f, "btnSave");
            else if (f.GetType().Name == "frmGLSetupInformationAndOptions")
            {
                Field<C1.Win.C1List.C1Combo>(f, "cmbYearEndMonth").SelectedIndex = 11;
                Field<Control>(f, "txtPreparedBy").Text = "Jane Doe";
                Press(f, "btnOk");
            }
            else if (Message(f) != null) Press(f, Buttons(f).Any(b => b.Text.Replace("&", "") == "Yes") ? "Yes" : "OK");
        }

        void Seed()
        {
            using (var db = Context())
            {
                long ap = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 2010).Id;
                long cash = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 1010).Id;
                AP_Setup setup = db.AP_Setup.Single();
                setup.IdCoa = ap;
                setup.AccrualTransaction = true;
                var address = new Main_AddressInfo { Address1 = "12 Main St", City = "Springfield", State = "IL", Zip = "62701" };
                db.Main_AddressInfo.InsertOnSubmit(address);
                db.SubmitChanges();
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "V001", VendorName = "Acme Supplies", IdAddressInfo = address.Id });
                db.Main_CheckingAccounts.InsertOnSubmit(new Main_CheckingAccounts { BankName = "First Bank", AccountNumber = "123456789", RoutingNumber = "021000021", CheckFormatAP = 0, LastCheckNumber = 1000, IdChartOfAccounts = cash, AccountBalance = 5000m, CheckMICR = false, CheckPrintDollarSign = true, CreateDate = DateTime.Today });
                db.SubmitChanges();
            }
        }

        /// <summary>An unpaid invoice of vendor V001 as the entry window stores it, with one expense line.</summary>
        public long Invoice(string number, float account, decimal amount, int dueInDays)
        {
            using (var db = Context())
            {
                var ledger = new AP_Ledger
                {
                    InvoiceNum = number, IdVendor = db.Main_Vendors.Single().Id, VendorItemDesc = "", ItemDescription = "Supplies " + number,
                    EntryDate = DateTime.Today, CreatedDate = DateTime.Today, InvoiceDate = DateTime.Today.AddDays(dueInDays - 10),
                    DueDate = DateTime.Today.AddDays(dueInDays), OriginalAmount = amount, Balance = amount, Paid = false, PostedToGL = false, Recurring = false
                };
                db.AP_Ledger.InsertOnSubmit(ledger);
                db.SubmitChanges();
                db.AP_LedgerDetails.InsertOnSubmit(new AP_LedgerDetails { IdAPLedger = ledger.Id, Amount = amount, IdChartOfAccounts = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == account).Id });
                db.SubmitChanges();
                return ledger.Id;
            }
        }

        /// <summary>Writes one check for all open invoices through the check writing window.</summary>
        public void PayAll()
        {
            Ribbon("btnCheckWriting");
            var w = Window<WindowsApplication_AP.Presentation_Layer.frmAPCheckWriting>();
            Press(w, "btnSelectAll");
            Answering(f => Press(f, (Message(f) ?? "").StartsWith("Do you want to print checks") ? "No" : (Message(f) ?? "").StartsWith("Once paid") ? "Yes" : "OK"),
                () => Press(w, "btnPaySelected"));
            w.Close();
        }

        /// <summary>Posts every entry dated within the last two months through the post to G/L window.</summary>
        public void PostAll()
        {
            Ribbon("rbPostToGL");
            var w = Window<WindowsApplication_AP.Presentation_Layer.frmAPPostToGLNew>();
            Field<C1.Win.C1Input.C1DateEdit>(w, "dateFrom").Value = DateTime.Today.AddMonths(-2);
            Field<C1.Win.C1Input.C1DateEdit>(w, "dateToDate").Value = DateTime.Today.AddMonths(1);
            Press(w, "btnShowEntries");
            Answering(f => Press(f, (Message(f) ?? "").StartsWith("Do you want") ? "Yes" : "OK"), () => Press(w, "btnPost"));
            w.Close();
        }

        /// <summary>
        /// The text of the report a job shows: its preview's Save PDF, a file name typed into the
        /// save dialog, the PDF read back with pdftotext.
        /// </summary>
        public string Report(Action job)
        {
            string pdf = Path.Combine(Folder, "report" + Guid.NewGuid().ToString("N") + ".pdf");
            Answering(f =>
            {
                if (f is CoolPrintPreview.CoolPrintPreviewDialog)
                {
                    if (File.Exists(pdf)) { f.Close(); return; }
                    All(f).OfType<ToolStrip>().SelectMany(t => t.Items.Cast<ToolStripItem>()).First(i => i.Text == "Save PDF").PerformClick();
                }
                else if (f.GetType().FullName == "System.Windows.Forms.CommonDialog+DialogForm")
                {
                    Label name = All(f).OfType<Label>().First(l => l.Text == "File name:");
                    All(f).OfType<ComboBox>().First(c => c.Top == name.Top).Text = pdf;
                    Press(f, "Save");
                }
                else if (Message(f) != null) Press(f, "OK");
            }, job);
            var p = System.Diagnostics.Process.Start(new System.Diagnostics.ProcessStartInfo("pdftotext", "-layout \"" + pdf + "\" -") { UseShellExecute = false, RedirectStandardOutput = true });
            string text = p.StandardOutput.ReadToEnd();
            p.WaitForExit();
            return text;
        }

        /// <summary>Lets a window's background work run until the condition holds.</summary>
        public static void Until(Func<bool> done)
        {
            DateTime end = DateTime.Now.AddSeconds(30);
            while (!done() && DateTime.Now < end)
            {
                Application.DoEvents();
                System.Threading.Thread.Sleep(50);
            }
        }

        public void Dispose()
        {
            // Also the dialogs answered: Mono only hides a closed dialog and drops it from OpenForms, and its
            // finalizer would lay out the window owning it (a message box's) once that window's fonts are gone.
            foreach (Form f in answered.Concat(Application.OpenForms.Cast<Form>()).ToList()) f.Dispose();
            answered.Clear();
            GC.Collect();
            GC.WaitForPendingFinalizers();
            Directory.Delete(Folder, true);
        }

        public MyDatabaseContext Context() => new MyDatabaseContext(ConnectionString);

        /// <summary>Clicks a ribbon item of the main window, as a person does.</summary>
        public void Ribbon(string item, Action<Form> answer = null)
        {
            var button = Field<C1.Win.C1Ribbon.RibbonButton>(Main, item);
            MethodInfo click = button.GetType().GetMethod("PerformClick", BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
            Answering(answer ?? (f => { }), () => click.Invoke(button, null));
            Application.DoEvents();
        }

        /// <summary>The open window of this type (a non-modal job window the ribbon opened).</summary>
        public static T Window<T>() where T : Form => Application.OpenForms.OfType<T>().Last();

        /// <summary>
        /// Runs a job while a timer answers each modal window it opens; each window is given to
        /// answer again on every tick until it closes.
        /// </summary>
        public static void Answering(Action<Form> answer, Action job)
        {
            Exception failure = null;
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(w => w.Modal && w.Visible).ToList())
                {
                    if (handled.Contains(f)) continue;
                    handled.Add(f);
                    answered.Add(f);
                    f.BeginInvoke(new Action(() =>
                    {
                        try { answer(f); }
                        catch (Exception ex) { failure = failure ?? ex; }
                        finally { handled.Remove(f); }
                    }));
                }
            };
            timer.Start();
            try { job(); }
            finally { timer.Stop(); timer.Dispose(); }
            if (failure != null) throw new InvalidOperationException("Answering a window failed", failure);
        }
        static readonly HashSet<Form> handled = new HashSet<Form>(), answered = new HashSet<Form>();

        /// <summary>The text of a message box, or null when the window is no message box.</summary>
        public static string Message(Form f)
        {
            FieldInfo text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
            return text == null ? null : (string)text.GetValue(f);
        }

        /// <summary>Clicks a button of a window: by its designer name, or by the text it shows.</summary>
        public static void Press(Form f, string nameOrText)
        {
            FieldInfo field = f.GetType().GetField(nameOrText, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
            Button b = field?.GetValue(f) as Button ?? Buttons(f).First(x => x.Text.Replace("&", "") == nameOrText);
            b.PerformClick();
        }

        /// <summary>Types text into a grid cell through the cell's editor, as the user does (the edit events follow).</summary>
        public static void Type(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, string col, string text)
        {
            const BindingFlags flags = BindingFlags.Instance | BindingFlags.NonPublic;
            grid.Focus();
            Assert.True((bool)grid.GetType().GetMethod("StartEditing", flags).Invoke(grid, new object[] { row, grid.Cols[col].Index, text, false }));
            if (grid.Cols[col].Editor != null) grid.Cols[col].Editor.Text = text;
            grid.GetType().GetMethod("FinishEditing", flags).Invoke(grid, new object[] { false });
        }

        static IEnumerable<Button> Buttons(Control c) => All(c).OfType<Button>();

        public static IEnumerable<Control> All(Control c) => c.Controls.Cast<Control>().SelectMany(x => new[] { x }.Concat(All(x)));

        /// <summary>A control (or other member) of a window by the name its designer gives it.</summary>
        public static T Field<T>(object owner, string name)
        {
            for (Type t = owner.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
                if (f != null) return (T)f.GetValue(owner);
            }
            throw new MissingFieldException(owner.GetType().Name, name);
        }
    }
}
