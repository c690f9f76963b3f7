/*
 * Checks a selected company's data against the basis company before consolidation, then starts the
 * consolidation on a background worker. The verify methods read the selected company's chart of
 * accounts, departments, vendors or year-end close through glc, and compare them with the
 * basis-company fields coas, depts, vendors and glYearEndClose. Each verify method returns OK when
 * nothing differs. On a difference it returns Ignore after a notice if numOfCompaniesSelected is
 * 1, and otherwise the user's Yes or No answer. The start button checks the form and runs the
 * worker, whose progress handler copies the shared fields labelFileHolder and maximun onto the
 * label and progress bar.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Input;
using C1.C1Report;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmConsolidateBusinesses : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region private functions

        /// <summary>
        /// Compares the basis chart of accounts (coas) with the selected company's chart, read
        /// through its own connection string. List.Contains uses the default equality of
        /// ChartOfAccountsTable, so what counts as a match depends on how that type defines
        /// equality. Example: the basis has 5 accounts and the selected company holds 4 of them, so
        /// the count is 4, not 5, and a discrepancy is reported.
        /// </summary>
        private DialogResult verifyCoas(string companySelected, string companySelectedStrConnection)
        {
            DialogResult drVerifyCoas = DialogResult.OK;

            List<ChartOfAccountsTable> companySelectedCoas = glc.populateChartOfAccounts(companySelectedStrConnection);

            // Counts basis accounts that also exist in the selected company; it equals
            // coas.Count() only when every basis account is found there.
            List<ChartOfAccountsTable> coasCompanySelectedThatMatchCoas = coas.Where(p => companySelectedCoas.Contains(p)).ToList();

            if(coasCompanySelectedThatMatchCoas.Count() != coas.Count())
            {
                string notMatchingCOAs = string.Empty;
                // The listed accounts are the basis accounts missing from the selected company,
                // each formatted as "number: name" on its own line.
                List<ChartOfAccountsTable> coasDiscrepency = coas.Where(p => !companySelectedCoas.Contains(p)).ToList();

                foreach(ChartOfAccountsTable coa in coasDiscrepency)
                {
                    notMatchingCOAs += coa.accountNumber.ToString() + ": " + coa.accountName + "\n";
                }

                // With one company selected the user only gets an OK notice and the result is
                // Ignore; with several, the Yes/No answer becomes the result, so a caller that
                // stops on anything but OK halts on both.
                if(numOfCompaniesSelected == 1)
                {
                    MessageBox.Show("The following chart of accounts in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nThey will be ignored during the consolidation process:\n" + notMatchingCOAs, "", MessageBoxButtons.OK, MessageBoxIcon.Question);
                    drVerifyCoas = DialogResult.Ignore;
                }
                else
                {
                    drVerifyCoas = (MessageBox.Show("The following chart of accounts in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nContinue consolidation regardless?\n" + notMatchingCOAs, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question));
                }
                return drVerifyCoas;
            }
            else
            {
                // This branch repeats the same membership filter and count test as the first one,
                // so it reaches its inner message only if the two counts differ.
                List<ChartOfAccountsTable> coasCheckedCompanyThatMatchCompanyToCheck = coas.Where(p => companySelectedCoas.Contains(p)).ToList();
                if (coasCheckedCompanyThatMatchCompanyToCheck.Count() != coas.Count())
                {
                    string notMatchingCOAs = string.Empty;
                    List<ChartOfAccountsTable> coasDiscrepency = coas.Where(p => !companySelectedCoas.Contains(p)).ToList();

                    foreach (ChartOfAccountsTable coa in coasDiscrepency)
                    {
                        notMatchingCOAs += coa.accountNumber.ToString() + ": " + coa.accountName + "\n";
                    }

                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show("The following chart of accounts in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nThey will be ignored during the consolidation process:\n" + notMatchingCOAs, "", MessageBoxButtons.OK, MessageBoxIcon.Question);
                        drVerifyCoas = DialogResult.Ignore;
                    }
                    else
                    {
                        drVerifyCoas = (MessageBox.Show("The following chart of accounts in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nContinue consolidation regardless?\n" + notMatchingCOAs, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question));
                    }
                    return drVerifyCoas;
                }
                else
                {
                    return drVerifyCoas;
                }
            }
        }

        /// <summary>
        /// Compares the selected company's main departments with the basis departments (depts). The
        /// selected list is first replaced by the result of deptSpecialCase, and all later
        /// comparisons use that result. The test is against the selected company's count, so
        /// departments present only in the selected company cause the mismatch. Example: the
        /// selected company has 6 departments and 5 of them are in the basis, so the count is 5,
        /// not 6, and a discrepancy is reported.
        /// </summary>
        private DialogResult verifyDepts(string companySelected, string companySelectedStrConnection)
        {
            DialogResult drVerifyDepts = DialogResult.OK;

            List<MainDepartmentsTable> companySelectedDepts = glc.populateMainDepartments(companySelectedStrConnection);

            companySelectedDepts = deptSpecialCase(companySelectedDepts);

            List<MainDepartmentsTable> deptsCompanySelectedThatMatchDepts = depts.Where(p => companySelectedDepts.Contains(p)).ToList();

            if (deptsCompanySelectedThatMatchDepts.Count() != companySelectedDepts.Count())
            {
                string notMatchingDepts = string.Empty;
                // The listed departments are the selected company's departments absent from the
                // basis set, which is the set that caused the count mismatch above.
                List<MainDepartmentsTable> deptsDiscrepency = companySelectedDepts.Where(p => !depts.Contains(p)).ToList();

                foreach (MainDepartmentsTable dept in deptsDiscrepency)
                {
                    // Each line of the message is "departmentID: departmentName".
                    notMatchingDepts += dept.departmentID.ToString() + ": " + dept.departmentName + "\n";
                }

                // As with accounts, a single selected company gets an informational notice and an
                // Ignore result, while several companies get a Yes/No question whose answer is
                // returned.
                if (numOfCompaniesSelected == 1)
                {
                    MessageBox.Show("The following departments in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nThey will be ignored during the consolidation process:\n" + notMatchingDepts,"", MessageBoxButtons.OK, MessageBoxIcon.Question);
                    drVerifyDepts = DialogResult.Ignore;
                }
                else
                {
                    drVerifyDepts = (MessageBox.Show("The following departments in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nContinue consolidation regardless?\n","", MessageBoxButtons.YesNo, MessageBoxIcon.Question));
                }
                return drVerifyDepts;
            }
            else
            {
                List<MainDepartmentsTable> deptsCompanySelectedThatMatchCompanyToCheck = depts.Where(p => companySelectedDepts.Contains(p)).ToList();
                if (deptsCompanySelectedThatMatchCompanyToCheck.Count() != companySelectedDepts.Count())
                {
                    string notMatchingDepts = string.Empty;
                    List<MainDepartmentsTable> deptsDiscrepency = depts.Where(p => !companySelectedDepts.Contains(p)).ToList();

                    foreach (MainDepartmentsTable dept in deptsDiscrepency)
                    {
                        notMatchingDepts += dept.departmentID.ToString() + ": " + dept.departmentName + "\n";
                    }

                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show("The following departments in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nThey will be ignored during the consolidation process:\n" + notMatchingDepts,"", MessageBoxButtons.OK, MessageBoxIcon.Question);
                        drVerifyDepts = DialogResult.Ignore;
                    }
                    else
                    {
                        drVerifyDepts = (MessageBox.Show("The following departments in the companyID " + companySelected + " do not exist in the basis set company " + txtBasisCompany.Text + ".\nContinue consolidation regardless?\n", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question));
                    }
                    return drVerifyDepts;
                }
                else
                {
                    return drVerifyDepts;
                }
            }
        }

        /// <summary>
        /// Checks whether every vendor of the selected company also exists in the basis vendor
        /// list, using MainVendorTable equality through List.Contains. The filter is a deferred
        /// LINQ query, so Count() enumerates it at the comparison. Example: the selected company
        /// has 10 vendors and 8 are in the basis, so 8 is not 10 and the vendor notice is shown;
        /// the offending vendors are not listed.
        /// </summary>
        private DialogResult verifyVendors(string companySelected, string companySelectedStrConnection)
        {
            DialogResult drVerifyVendors = DialogResult.OK;

            List<MainVendorTable> companySelectedVendors = glc.populateMainVendors(companySelectedStrConnection);

            var vendorsCompanySelectedThatMatchVendors = vendors.Where(p => companySelectedVendors.Contains(p));

            if (vendorsCompanySelectedThatMatchVendors.Count() != companySelectedVendors.Count())
            {
                // Only the message differs between one and several selected companies: one gives
                // an OK notice and returns Ignore, and several return the user's Yes or No.
                if (numOfCompaniesSelected == 1)
                {
                    MessageBox.Show("Discrepency is vendors between the selected company " + companySelected + " and the basis company" + txtBasisCompany.Text + " has been detected.\nNew vendors will be added to the basis company.",  "", MessageBoxButtons.OK, MessageBoxIcon.Question);
                    drVerifyVendors = DialogResult.Ignore;
                }
                else
                {
                    drVerifyVendors = (MessageBox.Show("Discrepency is vendors between the selected company " + companySelected + " and the basis company" + txtBasisCompany.Text + " has been detected.\nNew vendors will be added to the basis company.\nContinue consolidation regardless?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question));
                }
                return drVerifyVendors;
            }
            else
            {
                var vendorsCompanySelectedThatMatchCompanyToCheck = vendors.Where(p => companySelectedVendors.Contains(p));
                if (vendorsCompanySelectedThatMatchCompanyToCheck.Count() != companySelectedVendors.Count())
                {
                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show("Discrepency is vendors between the selected company " + companySelected + " and the basis company" + txtBasisCompany.Text + " has been detected.\nNew vendors will be added to the basis company.", "", MessageBoxButtons.OK, MessageBoxIcon.Question);
                        drVerifyVendors = DialogResult.Ignore;
                    }
                    else
                    {
                        drVerifyVendors = (MessageBox.Show("Discrepency is vendors between the selected company " + companySelected + " and the basis company" + txtBasisCompany.Text + " has been detected.\nNew vendors will be added to the basis company.\nContinue consolidation regardless?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question));
                    }
                    return drVerifyVendors;
                }
                else
                {
                    // Both membership tests agreed, so the vendor lists match and OK is returned
                    // directly.
                    return DialogResult.OK;
                }
            }
        }

        /// <summary>
        /// Compares the selected company's year-end close date with the basis company's
        /// glYearEndClose date using the != operator on the date field. Equal dates leave the
        /// result at OK; any difference produces the notice or question.
        /// </summary>
        private DialogResult verifyYearEnd(string companySelected, string companySelectedStrConnection)
        {
            DialogResult drVerifyYearEnd = DialogResult.OK;

            GLYearEndCloseTable companySelectedYearEndClose = glc.populateGLYearEndClose(companySelectedStrConnection);

            if (companySelectedYearEndClose.date != glYearEndClose.date)
            {
                // A single company gets an OK notice and an Ignore result; several companies get a
                // Yes/No question whose answer is returned.
                if (numOfCompaniesSelected == 1)
                {
                    MessageBox.Show("Difference detected in the year end close date between the chosen company " + companySelected + " and the basis company " + txtBasisCompany.Text + ".\nEndDate will step over the chosen company's year end close date.", "", MessageBoxButtons.OK, MessageBoxIcon.Question);
                    drVerifyYearEnd = DialogResult.Ignore;
                }
                else
                {
                    drVerifyYearEnd = (MessageBox.Show("Difference detected in the year end close date between the chosen company " + companySelected + " and the basis company " + txtBasisCompany.Text + ".\nEndDate will step over the chosen company's year end close date.\nContinue consolidation regardless?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question));
                }
            }
            return drVerifyYearEnd;
        }

        /// <summary>
        /// Runs the per-company checks in order, accounts, then departments, then journals. It
        /// stops at the first result that is not OK, so Ignore, No or Yes from an earlier check
        /// prevents the later checks from running.
        /// </summary>
        private DialogResult verifyCompanySelected(string companySelected)
        {
            DialogResult drVerifyCompanySelected = DialogResult.OK;

            // Builds the selected company's connection string from VeltaTec.dataPath with the
            // company name appended; every later lookup for this company goes through it.
            string companySelectedStrConnection = buildConnectionString(VeltaTec.dataPath + companySelected);

            List<ChartOfAccountsTable> companySelectedCoas = glc.populateChartOfAccounts(companySelectedStrConnection);

            drVerifyCompanySelected = VerifyCoas(companySelected,companySelectedStrConnection);
            if (drVerifyCompanySelected != DialogResult.OK)
            {
                return drVerifyCompanySelected;
            }

            drVerifyCompanySelected = VerifyDepts(companySelected, companySelectedStrConnection);
            if (drVerifyCompanySelected != DialogResult.OK)
            {
                return drVerifyCompanySelected;
            }

            drVerifyCompanySelected = VerifyJournals(companySelected,companySelectedStrConnection);
            if (drVerifyCompanySelected != DialogResult.OK)
            {
                return drVerifyCompanySelected;
            }

            // Reached only when all three checks returned OK.
            return DialogResult.OK;	
        }

        #endregion

        #region private ui events

        /// <summary>
        /// Starts consolidation only if verifyForm approves the inputs. The IsBusy guard matters
        /// because RunWorkerAsync throws InvalidOperationException while the worker is still
        /// running, which a second click during a consolidation would otherwise cause.
        /// </summary>
        private void btnStart_Click(object sender, EventArgs e)
        {
            if (!verifyForm()) return;

            if (!backgroundWorker1.IsBusy)
                backgroundWorker1.RunWorkerAsync();
        }

        private bool checkGcoas()
        {
            return true;
        }
    
        /// <summary>
        /// Re-reads the chart of accounts through the given connection string and compares it
        /// position by position with the supplied list. It returns false on a different count or on
        /// the first index whose name or number differs. Example: lists [100 Cash, 200 Bank] and
        /// [200 Bank, 100 Cash] hold the same accounts but fail at index 0, so order matters.
        /// </summary>
        private bool checkCoas(string companyToCheckConnString, List<ChartOfAccountsTable> companyToBeConsolidated)
        {
            // This local coas hides the form's coas field inside this method, so the comparison
            // uses the freshly read list, not the basis one.
            List<ChartOfAccountsTable> coas = glc.populateChartOfAccounts(companyToCheckConnString);

            if (companyToBeConsolidated.Count != coas.Count) return false;

            for (int i = 0; i < companyToBeConsolidated.Count; i++)
            {
                if (companyToBeConsolidated[i].accountName != coas[i].accountName) return false;
                if (companyToBeConsolidated[i].accountNumber != coas[i].accountNumber) return false;
            }
            return true;
        }

        private bool checkVendors(string companytoCheckConnString, List<MainVendorTable> companyToBeCOnsolidatedVendors)
        {
            return true;
        }

        private bool checkDepts()
        {
            return true;
        }

        /// <summary>
        /// Returns the names of the companies whose checkbox in column 0 of grdSelect is checked,
        /// in grid row order. The loop starts at row 1, so row 0 is never read. An empty list means
        /// nothing is checked.
        /// </summary>
        private List<string> readGrid()
        {
            List<string> ret = new List<string>();
            for (int r = 1; r < grdSelect.Rows.Count; r++)
            {
                CheckEnum chk = grdSelect.GetCellCheck(r, 0);
                if (chk == CheckEnum.Checked)
                {
                    // GetData returns object, so an empty cell in a checked row would throw on
                    // ToString.
                    string s = grdSelect.GetData(r, 1).ToString();
                    ret.Add(s);  //1 is the column where the company name is in the grdSelect
                }
            }
            return ret;
        }

        /// <summary>
        /// Pressing Enter in the consolidated company box moves focus to the basis company box.
        /// Setting Handled stops the control from processing the carriage return itself.
        /// </summary>
        private void txtConsolidatedCompanyID_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtBasisCompany.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Pressing Enter in the basis company box moves focus on to the start date.
        /// </summary>
        private void txtBasisCompany_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                dateStart.Focus();
                e.Handled = true;
            }
        }

        #endregion

        /// <summary>
        /// BackgroundWorker raises this on the thread that started it, so touching the controls
        /// here is allowed. Maximum is set before Value because a Value above Maximum makes the
        /// ProgressBar throw ArgumentOutOfRangeException. Example: maximun is 200 and
        /// ProgressPercentage is 150, which fits; 150 with an older maximum of 100 would throw.
        /// </summary>
        private void backgroundWorker1_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            // labelFileHolder and maximun are form fields written elsewhere; only the percentage
            // travels with the event.
            lblFile.Text = labelFileHolder;
            progressBar1.Maximum = maximun;
            progressBar1.Value = e.ProgressPercentage;
        }

        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        /// <summary>
        /// Runs on a worker thread, not the UI thread, so the whole consolidation runs outside the
        /// UI thread.
        /// </summary>
        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            startTheConsolidationProcess();
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // Disposes the designer-created components only on explicit disposal, not from a
            // finalizer, and then lets the base form release its own resources.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
