using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using System.Xml.Linq;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL;

namespace GL.Tests
{
    /// <summary>
    /// A throw-away company "01" in a temporary folder, started the way GL starts: the settings
    /// file AMEConfigSettings.xml in the working folder names the data folder, the company
    /// database is created from the data model, and frmGLMain is built with its six arguments.
    /// The company has AP's default chart of accounts (COATemplates/CoATemplate.xml, which GL's build
    /// copies beside the tests) and one checking account on 1010.
    /// </summary>
    public class GLCompany : IDisposable
    {
        public readonly string Folder;
        public readonly string ConnectionString;
        public readonly frmGLMain Main;
        private readonly string oldDirectory;

        public GLCompany()
        {
            oldDirectory = Environment.CurrentDirectory;
            Folder = Path.Combine(Path.GetTempPath(), "gl-tests-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Path.Combine(Folder, "Companies", "01"));
            CopyFolder(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports"), Path.Combine(Folder, "Reports"));
            File.WriteAllText(Path.Combine(Folder, "AMEConfigSettings.xml"),
                "<?xml version=\"1.0\" encoding=\"utf-8\"?><AMEConfigSettings><gl_table_dbs>" + Folder + "/Companies/</gl_table_dbs></AMEConfigSettings>");
            Environment.CurrentDirectory = Folder;

            ConnectionString = "Data Source=" + Folder + "/Companies/01/MyDatabase.sdf";
            using (MyDatabaseContext db = new MyDatabaseContext(ConnectionString))
            {
                db.CreateDatabase();
                SeedChartOfAccounts(db);
            }

            frmGLMain main = null;
            Answering(() => main = new frmGLMain("01", ConnectionString, "1", Folder + "/Companies/", "", "GL"));
            Main = main;
            // What Setup > Report Options > General Options stores: a December year end.
            using (MyDatabaseContext db = Db())
            {
                db.GL_Setup.Single().BusinessYearEnd = "12";
                db.SubmitChanges();
            }
        }

        private static void SeedChartOfAccounts(MyDatabaseContext db)
        {
            // AP's default chart, saved as frmCreateDefaultCOA saves it: a group for each SUMMARY row
            // that has a "Total <name>" TOTAL row, numbered 1, 2, 3... in that order, and each NONE
            // row as an account of the group its idGroup names.
            List<XElement> rows = XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "COATemplates", "CoATemplate.xml")).Root.Elements().ToList();
            foreach (XElement header in rows.Where(r => (string)r.Element("type") == "SUMMARY"))
            {
                XElement total = rows.FirstOrDefault(r => (string)r.Element("type") == "TOTAL" && (string)r.Element("accountName") == "Total " + (string)header.Element("accountName"));
                if (total != null)
                    db.GL_GroupChartOfAccounts.InsertOnSubmit(new GL_GroupChartOfAccounts
                    {
                        HeaderName = (string)header.Element("accountName"), TotalName = (string)total.Element("accountName"),
                        HeaderAccount = (double)header.Element("account"), TotalAccount = (double)total.Element("account"),
                        SubGroup = false, ConsolidateThru = 0
                    });
                db.SubmitChanges();
            }
            foreach (XElement account in rows.Where(r => (string)r.Element("type") == "NONE"))
                db.GL_ChartOfAccounts.InsertOnSubmit(new GL_ChartOfAccounts
                {
                    AccountNumber = (double)account.Element("account"), AccountName = (string)account.Element("accountName"),
                    IdGroup = (long)account.Element("idGroup"), AccountActive = true,
                    AccountCashFlow = 0, AccountConsolidateThru = 0, AccountType = 0
                });
            db.SubmitChanges();
            db.Main_CheckingAccounts.InsertOnSubmit(new Main_CheckingAccounts
            {
                BankName = "First Bank", AccountNumber = "123456789", RoutingNumber = "021000021", LastCheckNumber = 1000,
                IdChartOfAccounts = db.GL_ChartOfAccounts.Single(c => c.AccountNumber == 1010).Id, AccountBalance = 0,
                AccountType = 0, CheckFormatAP = 1, CheckMICR = false, CheckPrintDollarSign = true, OldAccountID = "01"
            });
            db.SubmitChanges();

            // A sale of 1,000 received in cash on 15 June 2026 and rent of 400 paid the same day.
            PostEntry(db, new DateTime(2026, 6, 15), "Cash sale", 1010, 3010, 1000m);
            PostEntry(db, new DateTime(2026, 6, 15), "June rent", 7510, 1010, 400m);
        }

        /// <summary>Deletes the entries with these descriptions and their lines; the caller submits.</summary>
        public static void RemoveEntries(MyDatabaseContext db, params string[] descriptions)
        {
            foreach (GL_Ledger ledger in db.GL_Ledger.Where(l => descriptions.Contains(l.VendorItemDesc)).ToList())
            {
                db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id));
                db.GL_Ledger.DeleteOnSubmit(ledger);
            }
        }

        public static void PostEntry(MyDatabaseContext db, DateTime date, string description, double debit, double credit, decimal amount)
        {
            GL_Ledger ledger = new GL_Ledger { EntryDate = date, VendorItemDesc = description, TotalAmount = amount, CheckNumber = "", CreateDate = date };
            db.GL_Ledger.InsertOnSubmit(ledger);
            db.SubmitChanges();
            db.GL_LedgerDetails.InsertOnSubmit(new GL_LedgerDetails { IdLedger = ledger.Id, IdAccount = db.GL_ChartOfAccounts.Single(c => c.AccountNumber == debit).Id, Amount = amount, Credit = false, Cleared = false, IdDepartment = 0 });
            db.GL_LedgerDetails.InsertOnSubmit(new GL_LedgerDetails { IdLedger = ledger.Id, IdAccount = db.GL_ChartOfAccounts.Single(c => c.AccountNumber == credit).Id, Amount = amount, Credit = true, Cleared = false, IdDepartment = 0 });
            db.SubmitChanges();
        }

        public MyDatabaseContext Db() => new MyDatabaseContext(ConnectionString);

        public long AccountId(double number)
        {
            using (MyDatabaseContext db = Db())
                return db.GL_ChartOfAccounts.Single(c => c.AccountNumber == number).Id;
        }

        /// <summary>Runs a job, closing any modal window it opens (message boxes, previews).</summary>
        public static void Answering(Action job)
        {
            using (Timer timer = new Timer { Interval = 150 })
            {
                timer.Tick += (sender, e) => Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList().ForEach(f => f.Close());
                timer.Start();
                job();
            }
        }

        /// <summary>Picks a row of a combo's list the way a click on it does.</summary>
        public static void Pick<T>(C1Combo combo, Func<T, bool> row)
        {
            int index = ((IEnumerable<T>)combo.DataSource).ToList().FindIndex(r => row(r));
            Answering(() => typeof(C1Combo).GetMethod("Commit", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(combo, new object[] { index }));
        }

        /// <summary>A control and every control inside it.</summary>
        public static IEnumerable<Control> All(Control c) => c.Controls.Cast<Control>().SelectMany(x => new[] { x }.Concat(All(x)));

        /// <summary>Runs a job, handing each window it shows to answer once.</summary>
        public static void Answering(Action job, Action<Form> answer)
        {
            var seen = new HashSet<Form>();
            using (var timer = new Timer { Interval = 150 })
            {
                timer.Tick += (sender, e) =>
                {
                    foreach (Form f in Application.OpenForms.Cast<Form>().Where(w => w.Modal && w.Visible).ToList().Where(seen.Add))
                        f.BeginInvoke(new Action(() => answer(f)));
                };
                timer.Start();
                job();
            }
        }

        /// <summary>The text of the report a job previews (Save PDF, read back with pdftotext).</summary>
        public string Printed(Action job)
        {
            string pdf = Path.Combine(Folder, "report-" + Guid.NewGuid().ToString("N") + ".pdf");
            Answering(job, f =>
            {
                ToolStripItem save = All(f).OfType<ToolStrip>().SelectMany(t => t.Items.Cast<ToolStripItem>()).FirstOrDefault(i => i.Text == "Save PDF");
                Label name = All(f).OfType<Label>().FirstOrDefault(l => l.Text == "File name:");
                if (save != null)
                    save.PerformClick();
                else if (name != null)
                {
                    All(f).OfType<ComboBox>().First(c => c.Top == name.Top).Text = pdf;
                    All(f).OfType<Button>().First(b => b.Text.Replace("&", "") == "Save").PerformClick();
                    return;
                }
                f.Close();
            });
            Assert.True(File.Exists(pdf), "no report was previewed");
            Process p = Process.Start(new ProcessStartInfo("pdftotext", "-layout \"" + pdf + "\" -") { UseShellExecute = false, RedirectStandardOutput = true });
            string text = p.StandardOutput.ReadToEnd();
            p.WaitForExit();
            return text;
        }

        /// <summary>Sets an options screen's starting and ending dates.</summary>
        public static void SetDates(Form options, DateTime start, DateTime end)
        {
            Field<C1DateEdit>(options, "dateStarting").Value = start;
            Field<C1DateEdit>(options, "dateEnding").Value = end;
        }

        /// <summary>Types a cell's text into the grid's editor and leaves the cell (AfterEdit runs).</summary>
        public static void Type(C1FlexGrid grid, int row, string col, string text)
        {
            const BindingFlags flags = BindingFlags.Instance | BindingFlags.NonPublic;
            Assert.True((bool)typeof(C1FlexGrid).GetMethod("StartEditing", flags).Invoke(grid, new object[] { row, grid.Cols[col].Index, text, false }));
            grid.Editor.Text = text;
            typeof(C1FlexGrid).GetMethod("FinishEditing", flags).Invoke(grid, new object[] { false });
        }

        /// <summary>Calls a method of a GL screen as its control would (a handler, a builder).</summary>
        public static object Call(object target, string method, params object[] args)
        {
            MethodInfo m = target.GetType().GetMethods(BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public)
                .First(x => x.Name == method && x.GetParameters().Length == args.Length);
            try { return m.Invoke(target, args); }
            catch (TargetInvocationException e) { throw e.InnerException; }
        }

        /// <summary>A control or field of a GL screen.</summary>
        public static T Field<T>(object target, string name)
        {
            for (Type t = target.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
                if (f != null) return (T)f.GetValue(target);
            }
            throw new MissingFieldException(target.GetType().Name, name);
        }

        private static void CopyFolder(string from, string to)
        {
            Directory.CreateDirectory(to);
            foreach (string file in Directory.GetFiles(from))
                File.Copy(file, Path.Combine(to, Path.GetFileName(file)), true);
            foreach (string dir in Directory.GetDirectories(from))
                CopyFolder(dir, Path.Combine(to, Path.GetFileName(dir)));
        }

        public void Dispose()
        {
            Main?.Dispose();
            Environment.CurrentDirectory = oldDirectory;
            try { Directory.Delete(Folder, true); } catch (IOException) { }
        }
    }

    [CollectionDefinition("GL company")]
    public class GLCompanyCollection : ICollectionFixture<GLCompany>
    {
    }
}
