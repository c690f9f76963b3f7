/*
 * Consolidates the general-ledger data of several company databases into one consolidated company
 * database. The run begins in startTheConsolidationProcess, which checks the selected companies
 * and asks the user to confirm. Unless the checkbox marks the consolidated company as already
 * existing, it creates that company and seeds it with the basis company's charts, departments,
 * journals, vendors, master balances and business info. copyLedgerEntriesToCompanyTobeConsolidated
 * then loads the target's reference data into the form's dictionaries and copies each company's
 * ledgers and ledger details with remapped keys and new ledger ids. Progress is reported through
 * backgroundWorker1, and the form fields coaDict, deptDict, vendorDict, idLedger and maximun are
 * shared state across these steps.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Data.Odbc;
using System.Data.Common;
using WindowsApplication_GL;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using C1.Win.C1InputPanel;
using C1.C1Preview;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmConsolidateBusinesses : C1RibbonForm
    {
        private void startTheConsolidationProcess()
        {
            // The list to check comes from the basis company when a new consolidated company will
            // be created, and from the consolidated company itself when the checkbox says it
            // already exists.
            List<string> companiesSelected = null;
            if (this.chkCheckHereExists.Checked == false)
                companiesSelected = verificationOfCompaniesToConsolidate(buildConnectionString((VeltaTec.dataPath + this.txtBasisCompany.Text)));
            else
                companiesSelected = verificationOfCompaniesToConsolidate(buildConnectionString((VeltaTec.dataPath + this.txtConsolidatedCompanyID.Text)));
            // An empty selection ends the process without a dialog or any changes.
            if (companiesSelected.Count > 0)
            {
                string buildCompanyStr = "El proceso de consolidado se realiza sobre la compañia \r\r\ny las compañias a integrar son \r\n\r\n";
                string buildCompanyTemp = "";
                string buildCompanyStr2 = "con lo cual se creara una nueva compañia a la cual se le\r\rconsolidara las compañias elegidas para consolidar. \r\r\n¿Desea continuar?.";
                // Joins the names with commas and ends with a period, so ["A","B","C"] becomes
                // "A,B,C.".
                for (int i = 0; i < companiesSelected.Count; i++)
                {
                    if (i == companiesSelected.Count - 1)
                        buildCompanyTemp += companiesSelected[i] + ".";
                    else
                        buildCompanyTemp += companiesSelected[i] + ",";
                }
                frmConsolidateShowCompanies fs = new frmConsolidateShowCompanies(buildCompanyStr + buildCompanyTemp + buildCompanyStr2);
                fs.ShowDialog();
                // Nothing is written unless the user confirms in the modal dialog.
                if (fs.result == true)
                {
                    this.vendorMergingSpecial(companiesSelected);
                    // When the consolidated company does not exist yet, it is created and seeded
                    // from the basis company before any ledger is copied. If creation fails, the
                    // method returns and no ledger data is copied.
                    if (this.chkCheckHereExists.Checked == false)
                    {
                        if (createTheCompanyToBeConsolidated() == true)
                        {
                            labelFileHolder = "Creando estructura de datos ......";
                            setCompanyToBeConsolidatedFromBasisCompany();
                        }
                        else
                            return;
                    }
                    copyLedgerEntriesToCompanyTobeConsolidated(companiesSelected);
                    MessageBox.Show("Compañias consolidadas con éxito.", "Mensaje del sistema", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    // The dictionaries are cleared so the next run can refill them with Add
                    // without hitting duplicate keys. maximun goes back to 100 for the progress
                    // display.
                    coaDict.Clear();
                    deptDict.Clear();
                    vendorDict.Clear();
                    this.maximun = 100;
                }
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Every write below targets the consolidated company's connection. The lists gcoas, coas,
        /// depts, journals, vendors, masterConsolidateEntries and glYearEndClose must be filled
        /// before this runs.
        /// </summary>
        private void setCompanyToBeConsolidatedFromBasisCompany()
        {
            string strCon = buildConnectionString((VeltaTec.dataPath + this.txtConsolidatedCompanyID.Text));
            // The group chart's key is reset before the groups are saved, and the groups are saved
            // before the chart of accounts.
            this.glc.resetPKtoGLGroupChartOfAccounts(strCon);
            this.glc.saveGLGroupChartOfAccounts(gcoas, strCon);
            this.glc.saveGLChartOfAccounts(coas, strCon);
            this.backgroundWorker1.ReportProgress(1);
            // Departments and journals are deleted before saving, so the target holds only the
            // rows from these lists. When a list is empty, the target's existing rows are left as
            // they are.
            if (depts.Count > 0)
            {
                this.glc.deleteMainDepartments(strCon);
                this.glc.saveMainDepartments(depts, strCon);
            }
            if (journals.Count > 0)
            {
                this.glc.deleteJournalEntries(strCon);
                this.glc.resetPKGLJournal(strCon);
                this.glc.saveJournal(journals, strCon);
            }
            if (vendors.Count > 0)
            {
                this.glc.saveMainVendors(vendors, strCon);
            }
            this.backgroundWorker1.ReportProgress(5);
            // The saved chart and departments are read back so the dictionaries hold the ids the
            // target database assigned. They map account number to id and department ID to id.
            List<ChartOfAccountsTable> cdicoas = this.glc.populateChartOfAccounts(strCon);
            coaDictionaryCreate(cdicoas);
            List<MainDepartmentsTable> cdicdeps = this.glc.populateMainDepartments(strCon);
            deptDictionaryCreate(cdicdeps);
            List<GLMasterTable> tempMaster = new List<GLMasterTable>();
            GLMasterTable gl = null;
            if (masterConsolidateEntries.Count > 0)
            {
                for (int i = 0; i < masterConsolidateEntries.Count; i++)
                {
                    gl = new GLMasterTable();
                    gl.beginningYear = masterConsolidateEntries[i].beginningYear;
                    gl.id = masterConsolidateEntries[i].id;
                    // Master rows are linked by account number and department ID rather than by
                    // the source ids, because the target's ids may differ. An account number
                    // missing from the target gives 0.
                    gl.idChartOfAccounts = getIdCoa(masterConsolidateEntries[i].accountNumber, coaDict);
                    // A source department id of 0 means no department, so idDepartment keeps its
                    // default.
                    if (masterConsolidateEntries[i].idDepartment != 0)
                        gl.idDepartment = getIdDept(masterConsolidateEntries[i].deptIdStr, deptDict);
                    gl.openingBalance = masterConsolidateEntries[i].openingBalance;
                    tempMaster.Add(gl);
                }
                this.glc.saveGLMaster(tempMaster, strCon);
            }
            this.glc.saveGLYearEndClose(glYearEndClose, strCon);
            MainBusinessInfoTable mainInfo_tbl = new MainBusinessInfoTable();
            mainInfo_tbl.businessID = this.txtConsolidatedCompanyID.Text;
            mainInfo_tbl.businessName = mainInfo_tbl.businessID + " consolidada";
            // The business info row is written with id 1, and its name is the company ID followed
            // by " consolidada".
            mainInfo_tbl.id = 1;
            this.glc.saveMainBusinessInfo(mainInfo_tbl, strCon);
            // Clearing here is required because copyLedgerEntriesToCompanyTobeConsolidated
            // rebuilds the same dictionaries with Add, which throws ArgumentException on a key
            // that is already present.
            this.coaDict.Clear();
            this.deptDict.Clear();
            this.backgroundWorker1.ReportProgress(10);
        }
        /// <summary>
        /// Maps account number to the target's account id. A repeated account number, in this list
        /// or left over in coaDict, makes Add throw.
        /// </summary>
        private void coaDictionaryCreate(List<ChartOfAccountsTable> coaEntries)
        {
            foreach (ChartOfAccountsTable coa in coaEntries)
            {
                this.coaDict.Add(coa.accountNumber, coa.id);
            }
        }
        /// <summary>
        /// Returns 0 when the account number is not in the dictionary. The float key must equal the
        /// stored value exactly.
        /// </summary>
        private long getIdCoa(float accountNumber, Dictionary<float, long> cDict)
        {
            long resp = 0;
            if (cDict.TryGetValue(accountNumber, out resp))
            {
                return resp;
            }
            else
                return 0;
        }
        /// <summary>
        /// Maps the department ID string to its id. A repeated department ID makes Add throw.
        /// </summary>
        private void deptDictionaryCreate(List<MainDepartmentsTable> deptEntries)
        {
            foreach (MainDepartmentsTable dept in deptEntries)
            {
                this.deptDict.Add(dept.departmentID, dept.id);
            }
        }
        /// <summary>
        /// TryGetValue sets resp to 0 when the key is missing, so both branches return 0 for an
        /// unknown department.
        /// </summary>
        private long getIdDept(string deptID, Dictionary<string, long> dDict)
        {
            long resp = 0;
            if (dDict.TryGetValue(deptID, out resp))
            {
                return resp;
            }
            else
                return resp;
        }
        /// <summary>
        /// Keys are lowercased, so "ABC01" and "abc01" share one key and give the same id. Two
        /// vendors whose IDs differ only by case make Add throw.
        /// </summary>
        private void vendorDictionaryCreate(List<MainVendorTable> vendorEntries)
        {
            foreach (MainVendorTable vendort in vendorEntries)
            {
                this.vendorDict.Add(vendort.vendorID.ToLower(), vendort.id);
            }
        }
        /// <summary>
        /// Callers must pass a lowercased ID to match the keys built above. An unknown vendor
        /// returns 0 because TryGetValue resets resp.
        /// </summary>
        private long getIdVendor(string vendorID, Dictionary<string, long> vDict)
        {
            long resp = 0;
            if (vDict.TryGetValue(vendorID, out resp))
            {
                return resp;
            }
            else
                return resp;
        }
        /// <summary>
        /// Journal ids are not shared between companies. The source journal is therefore found by
        /// id, and the target journal is then matched on its ID and name. The method
        /// returns 0 if either lookup fails.
        /// </summary>
        private long getIdJournal(long idJournalCS, List<JournalTable> csJournals)
        {
            JournalTable tJournal = csJournals.Find(j => j.id == idJournalCS);
            if (tJournal != null)
            {
                JournalTable journalCC = this.ccJournals.Find(j =>
                    j.journalName == tJournal.journalName &&
                    j.journalID == tJournal.journalID
                );
                if (journalCC != null)
                    return journalCC.id;
            }
            return 0;
        }
        /// <summary>
        /// Loads the consolidated company's current reference data once and reuses it for every
        /// selected company.
        /// </summary>
        private void copyLedgerEntriesToCompanyTobeConsolidated(List<string> selectedCompanies)
        {
            string comCreateConnectionString = buildConnectionString((VeltaTec.dataPath + this.txtConsolidatedCompanyID.Text));
            ccCoas = this.glc.populateChartOfAccounts(comCreateConnectionString);
            ccVendors = this.glc.populateMainVendors(comCreateConnectionString);
            ccDepts = this.glc.populateMainDepartments(comCreateConnectionString);
            // Departments go through deptSpecialCase before the dictionary is built, so lookups
            // use the adjusted list.
            ccDepts = deptSpecialCase(ccDepts);
            ccJournals = this.glc.populateJournal(comCreateConnectionString);
            ccMasterEntries = this.glc.populateGLMasterConsolidateTable(comCreateConnectionString);
            // These Add calls assume the dictionaries are empty.
            // setCompanyToBeConsolidatedFromBasisCompany clears them after its own use.
            coaDictionaryCreate(ccCoas);
            vendorDictionaryCreate(ccVendors);
            deptDictionaryCreate(ccDepts);
            // In an existing company, new ledger ids continue after the last stored id, so a last
            // id of 250 gives 251 as the first new one. A newly created company starts at 1.
            if (chkCheckHereExists.Checked == true)
            {
                idLedger = this.glc.populateGLLedgerLastIdEntry(comCreateConnectionString);
                idLedger += 1;
            }
            else
                idLedger = 1;
            // idLedger is not reset between companies, so ledger ids stay unique across the whole
            // run. labelFileHolder shows which company is being copied.
            for (int i = 0; i < selectedCompanies.Count; i++)
            {
                this.labelFileHolder = selectedCompanies[i];
                string companySelectedConnStr = buildConnectionString((VeltaTec.dataPath + selectedCompanies[i]));
                copyGLEntriesFast(companySelectedConnStr, comCreateConnectionString);
            }
            this.maximun = 1000000;
            this.backgroundWorker1.ReportProgress(this.maximun);
        }
        /// <summary>
        /// Copies one company's ledgers and their details into the consolidated company. Every
        /// ledger receives the next idLedger value, and its details receive the same value, so
        /// header and lines stay linked under the new key.
        /// </summary>
        private void copyGLEntriesFast(string companySelectedConnStr, string companyToBeConsolidatedStrConn)
        {
            List<LedgerConsolidateTable> csLedgerEntries = null;
            List<GLMasterConsolidateTable> csMasterConsolidateEntries = null;
            List<GLMasterTable> tempMaster = new List<GLMasterTable>();
            GLMasterTable gl = null;
            List<GL_Ledger> tempLedger = new List<GL_Ledger>();
            GL_Ledger tempGLL = null;
            List<LedgerDetailsConsolidateTable> csLedgerDetailsEntries = new List<LedgerDetailsConsolidateTable>();
            List<GL_LedgerDetails> tempLedgerDet = new List<GL_LedgerDetails>();
            List<GL_LedgerDetails> tempLedgerDetLister = new List<GL_LedgerDetails>();
            GL_LedgerDetails tempGlldet = null;
            // Progress values for ledgers start at 15, just above the 10 reported when setup ends,
            // and rise by one per ledger.
            int linesR = 15;
            // When a start date is entered, ledgers are limited to the date range and master
            // balances to the years from the start year to the end year. Otherwise every row is
            // read.
            if (this.dateStart.Text != "")
            {
                DateTime start = convertToDateTime(this.dateStart);
                DateTime ending = convertToDateTime(this.dateEnding);
                csLedgerEntries = this.glc.populateLedgerConsolidate(companySelectedConnStr, start, ending);
                csMasterConsolidateEntries = this.glc.populateGLMasterConsolidateTable(start.Year, ending.Year, companySelectedConnStr);
            }
            else
            {
                csLedgerEntries = this.glc.populateLedgerConsolidate(companySelectedConnStr);
                csMasterConsolidateEntries = this.glc.populateGLMasterConsolidateTable(companySelectedConnStr);
            }
            // The progress maximum grows by this company's ledger count.
            maximun = maximun + csLedgerEntries.Count;
            // Sorting by id gives the lowest and highest ledger id, so all details are fetched in
            // one range query. Ledgers with ids 40, 41 and 45 fetch details for ids 40 to 45.
            // Details of ledgers outside the list are never matched below.
            if (csLedgerEntries.Count > 0)
            {
                csLedgerEntries = csLedgerEntries.OrderBy(l => l.id).ToList();
                long start = csLedgerEntries[0].id;
                long ending = csLedgerEntries[csLedgerEntries.Count - 1].id;
                csLedgerDetailsEntries = this.glc.populateLedgerDetailsConsolidate(start, ending, companySelectedConnStr);
            }
            for (int i = 0; i < csLedgerEntries.Count; i++)
            {
                tempGLL = new GL_Ledger();
                tempGLL.Id = idLedger;
                // An id of 0 means the ledger has no vendor or journal, so that field keeps its
                // default. A vendor is matched through its lowercased vendor ID.
                if (csLedgerEntries[i].idVendor != 0)
                    tempGLL.IdVendor = getIdVendor(csLedgerEntries[i].vendorID.ToLower(), vendorDict);
                if (csLedgerEntries[i].idJournal != 0)
                    tempGLL.IdJournal = getIdJournal(csLedgerEntries[i].idJournal, ccJournals);
                tempGLL.AdditionalEntryDesc = csLedgerEntries[i].additionalEntryDesc;
                tempGLL.ChangedDate = csLedgerEntries[i].changedDate;
                tempGLL.CheckNumber = csLedgerEntries[i].checkNumber;
                tempGLL.CreateDate = csLedgerEntries[i].createDate;
                tempGLL.EntryDate = csLedgerEntries[i].entryDate;
                tempGLL.InvoiceDate = csLedgerEntries[i].invoiceDate;
                tempGLL.InvoiceNumber = csLedgerEntries[i].invoiceNumber;
                tempGLL.LedgerTypeEntries = csLedgerEntries[i].ledgerTypeEntries;
                tempGLL.PostID = csLedgerEntries[i].postID;
                tempGLL.TotalAmount = csLedgerEntries[i].totalAmount;
                tempGLL.UserID = csLedgerEntries[i].userID;
                tempGLL.VendorItemDesc = csLedgerEntries[i].vendorItemDesc;
                tempLedger.Add(tempGLL);
                // Only details whose idLedger equals this source ledger's id are copied. Each
                // detail's account is matched by account number, and its department by department
                // ID.
                List<LedgerDetailsConsolidateTable> ledgerDetFind = csLedgerDetailsEntries.FindAll(ld => ld.idLedger == csLedgerEntries[i].id);
                foreach (LedgerDetailsConsolidateTable ld in ledgerDetFind)
                {
                    tempGlldet = new GL_LedgerDetails();
                    tempGlldet.Amount = ld.amount;
                    tempGlldet.Cleared = ld.cleared;
                    tempGlldet.Credit = ld.credit;
                    tempGlldet.IdLedger = idLedger;
                    tempGlldet.IdAccount = getIdCoa(ld.accountNumber, coaDict);
                    if (ld.idDepartment != 0)
                        tempGlldet.IdDepartment = getIdDept(ld.deptIdStr, deptDict);
                    tempGlldet.PostID = ld.postID;
                    tempLedgerDetLister.Add(tempGlldet);
                }
                // Each ledger's lines are collected in tempLedgerDetLister, moved into
                // tempLedgerDet and cleared, so lines from one ledger never carry over to the
                // next.
                if (tempLedgerDetLister.Count > 0)
                {
                    tempLedgerDet.AddRange(tempLedgerDetLister);
                    tempLedgerDetLister.Clear();
                }
                // idLedger is advanced after the header and its lines have both used the current
                // value.
                idLedger++;
                this.backgroundWorker1.ReportProgress(linesR++);
            }
            // All ledgers are saved in one call before all details, so each detail's IdLedger
            // already exists in the target when the details are written.
            this.glc.saveLedgerFast(tempLedger, companyToBeConsolidatedStrConn);
            this.glc.saveLedgerDetailsFast(tempLedgerDet, companyToBeConsolidatedStrConn);
            List<GLMasterConsolidateTable> cdicmos = new List<GLMasterConsolidateTable>();
            List<GLMasterConsolidateTable> saveConsolidateCoasTemp = new List<GLMasterConsolidateTable>();
            if (ccMasterEntries.Count > 0)
            {
                if (csMasterConsolidateEntries.Count > 0)
                {
                    for (int i = 0; i < csMasterConsolidateEntries.Count; i++)
                    {
                        GLMasterConsolidateTable temp = ccMasterEntries.Find(u =>
                            u.beginningYear == csMasterConsolidateEntries[i].beginningYear &&
                            u.idChartOfAccounts == csMasterConsolidateEntries[i].idChartOfAccounts &&
                            u.idDepartment == csMasterConsolidateEntries[i].idDepartment
                            );
                        if (temp != null)
                        {
                            gl = new GLMasterTable();
                            gl.beginningYear = temp.beginningYear;
                            gl.id = temp.id;
                            gl.idChartOfAccounts = temp.idChartOfAccounts;
                            gl.idDepartment = temp.idDepartment;
                            gl.openingBalance = temp.openingBalance + csMasterConsolidateEntries[i].openingBalance;
                        }
                    }
                }
            }
            else
            {
                if (csMasterConsolidateEntries.Count > 0)
                {
                }
            }
        }
        /// <summary>
        /// Compares the basis chart of accounts in coas with the chart of the selected company. OK
        /// means the charts agree. Ignore is returned after an informational message when only one
        /// company is selected. Otherwise the user's Yes or No is returned, and No is returned
        /// outright when the charts differ too much.
        /// </summary>
        private DialogResult VerifyCoas(string companySelected, string companySelectedStrConnection)
        {
            DialogResult dr = DialogResult.OK;
            List<ChartOfAccountsTable> companySelectedCoas = this.glc.populateChartOfAccounts(companySelectedStrConnection);
            // With equal counts, each basis account must have a selected-company account with the
            // same name, number and type. Basis accounts without such a match are listed.
            if (this.coas.Count == companySelectedCoas.Count)
            {
                string accountMistaches = string.Empty;
                List<ChartOfAccountsTable> accountDif = this.coas.Where(tuy => !companySelectedCoas.Exists(tt => tt.accountName == tuy.accountName && tt.accountNumber == tuy.accountNumber && tt.accountType == tuy.accountType)).ToList();
                if (accountDif.Count > 0)
                {
                    foreach (ChartOfAccountsTable item in accountDif)
                    {
                        accountMistaches = accountMistaches + item.accountNumber.ToString() + " - " + item.accountName + ", ";
                    }
                    // Removes the trailing ", ". The string is never empty here because at least
                    // one account was added.
                    accountMistaches = accountMistaches.Remove(accountMistaches.Length - 2);
                    // With a single company, the message only informs the user and the result is
                    // Ignore. With several, the user's Yes or No decides whether to continue.
                    if (this.numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show("La empresa " + companySelected + " posee datos sobre el plan de cuentas los cuales se contraponen\rcon la empresa elegida como base que es: " + this.txtBasisCompany.Text + ", la cuenta(s): " + accountMistaches + "\r no se a consolidado.", "Mensaje del sistema", MessageBoxButtons.OK, MessageBoxIcon.Question);
                        dr = DialogResult.Ignore;
                    }
                    else
                        dr = MessageBox.Show("La empresa " + companySelected + " posee datos sobre el plan de cuentas los cuales se contraponen\rcon la empresa elegida como base que es: " + this.txtBasisCompany.Text + ", la cuenta(s): " + accountMistaches + "\r no se a consolidado." + "Si quiere seguir presione Si de lo contrario No.", "Mensaje del sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    return dr;
                }
                else
                {
                    accountDif = this.coas.Where(tuy => !companySelectedCoas.Exists(tt => tt.accountNumber == tuy.accountNumber)).ToList();
                    if (accountDif.Count > 0)
                    {
                        accountMistaches = string.Empty;
                        foreach (ChartOfAccountsTable item in accountDif)
                        {
                            accountMistaches = accountMistaches + item.accountNumber.ToString() + " - " + item.accountName + ", ";
                        }
                        accountMistaches = accountMistaches.Remove(accountMistaches.Length - 2);
                        if (this.numOfCompaniesSelected == 1)
                        {
                            MessageBox.Show("La empresa " + companySelected + " posee datos sobre el plan de cuentas los cuales se contraponen\rcon la empresa elegida como base que es: " + this.txtBasisCompany.Text + ", la cuenta(s): " + accountMistaches + "\r no se a consolidado.", "Mensaje del sistema", MessageBoxButtons.OK, MessageBoxIcon.Question);
                            dr = DialogResult.Ignore;
                        }
                        else
                            dr = MessageBox.Show("La empresa " + companySelected + " posee datos sobre el plan de cuentas los cuales se contraponen\rcon la empresa elegida como base que es: " + this.txtBasisCompany.Text + ", la cuenta(s): " + accountMistaches + "\r no se a consolidado." + "Si quiere seguir presione Si de lo contrario No.", "Mensaje del sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                        return dr;
                    }
                    else
                        return dr;
                }
            }
            else
            {
                // With unequal counts, the differences are the account numbers found in only one
                // of the two charts. Basis {1000,2000,3000} against {1000,2000} gives {3000}, and
                // that basis account is listed. Except also drops repeated numbers.
                string tempAccountMistaches = "";
                List<float> accInComp1 = coas.Select(u => u.accountNumber).Except(companySelectedCoas.Select(r => r.accountNumber)).ToList();
                List<ChartOfAccountsTable> accountDif = coas.Where(tt => accInComp1.Exists(uy => uy == tt.accountNumber)).ToList();
                List<float> accInComp2 = companySelectedCoas.Select(u => u.accountNumber).Except(coas.Select(r => r.accountNumber)).ToList();
                List<ChartOfAccountsTable> accountDifFind = companySelectedCoas.Where(tt => accInComp2.Exists(uy => uy == tt.accountNumber)).ToList();
                accountDif.AddRange(accountDifFind);
                if (accountDif.Count > 0)
                {
                    // More than 30 differing accounts stops the company without any choice: No is
                    // returned after the stop message.
                    if (accountDif.Count > 30)
                    {
                        MessageBox.Show("No se puede consolidar los datos por que las empresas elegidas tienen un plan de cuentas disimiles", "Mensaje del sistema", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                        return DialogResult.No;
                    }
                    else
                    {
                        tempAccountMistaches = string.Empty;
                        foreach (ChartOfAccountsTable item in accountDif)
                        {
                            tempAccountMistaches = tempAccountMistaches + item.accountNumber.ToString() + " - " + item.accountName + ", ";
                        }
                        tempAccountMistaches = tempAccountMistaches.Remove(tempAccountMistaches.Length - 2);
                        if (this.numOfCompaniesSelected == 1)
                        {
                            MessageBox.Show("La empresa " + companySelected + " posee datos sobre el plan de cuentas los cuales se contraponen\rcon la empresa elegida como base que es: " + this.txtBasisCompany.Text + ", la cuenta(s): " + tempAccountMistaches + "\r no se a consolidado.", "Mensaje del sistema", MessageBoxButtons.OK, MessageBoxIcon.Question);
                            dr = DialogResult.Ignore;
                        }
                        else
                            dr = MessageBox.Show("La empresa " + companySelected + " posee datos sobre el plan de cuentas los cuales se contraponen\rcon la empresa elegida como base que es: " + this.txtBasisCompany.Text + ", la cuenta(s): " + tempAccountMistaches + "\r no se a consolidado." + "Si quiere seguir presione Si de lo contrario No.", "Mensaje del sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                        return dr;
                    }
                }
                else
                {
                    // Equal-sized sets of account numbers in both charts leave nothing to report,
                    // so OK is returned.
                    return dr;
                }
            }
        }
    }
}
