/*
 * Compares the main departments and journals of a selected company, loaded through its connection
 * string, with the lists this form already holds in depts and journals, and reports every mismatch
 * in a message box naming that company and the one in txtBasisCompany. Each check returns a
 * DialogResult: OK when nothing conflicts, Ignore after an OK-only notice when
 * numOfCompaniesSelected is 1, the user's Yes/No answer when more companies are selected, and No
 * when more than 30 entries differ. VerifyDepts and VerifyJournals run the same steps: with equal
 * counts they look for a shared code with different names, then a shared name with different
 * codes, and, for departments only, codes found on one side; with unequal counts they list the
 * entries whose code is absent from the other company. verifyJournals is a shorter journal check
 * built on match counts. The glc object and the fields depts, journals and numOfCompaniesSelected
 * are only read here, never set.
 */
using C1.Win.C1Command;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using System.Linq;
using C1.Win.C1List;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmConsolidateBusinesses : C1.Win.C1Ribbon.C1RibbonForm
    {
	/// <summary>
	/// Checks the selected company's main departments against depts and stops at the first kind of
	/// conflict found, so one call reports at most one category of mismatch.
	/// </summary>
	private DialogResult VerifyDepts(string companySelected, string companySelectedStrConnection)
        {
            // The selected company's list goes through deptSpecialCase before any comparison,
            // while depts is compared exactly as held, so every check below sees the adjusted list
            // on one side only.
            var companySelectedDepts = this.glc.populateMainDepartments(companySelectedStrConnection);
            //== Special case =============================================================================(
            companySelectedDepts = this.deptSpecialCase(companySelectedDepts);

            // Equal counts lead to the code-and-name consistency checks; unequal counts go
            // straight to listing codes found on one side. The two branches never both run.
            if (depts.Count == companySelectedDepts.Count)
            {
                //==> Identify depts with same code but different name
                string deptsDissimilarNames = string.Empty;

                // The listed entries come from depts, so the message shows the basis-side name.
                // Example: depts {10 Sales, 20 Admin} and selected {10 Sales, 20 Finance} gives
                // one entry, 20 Admin.
                var resultDissimilarNames = depts.Where(d1 => companySelectedDepts.Any(d2 => d2.departmentID == d1.departmentID && d2.departmentName != d1.departmentName)).ToList();
                if (resultDissimilarNames.Count > 0)
                {
                    foreach (MainDepartmentsTable d in resultDissimilarNames)
                    {
                        // Each entry is the code, a dash, the name, a dash and a two-character
                        // separator, so one entry for 20 Admin reads "20 - Admin - " followed by
                        // that separator.
                        deptsDissimilarNames = deptsDissimilarNames + d.departmentID.ToString() + @" - " + d.departmentName + @" - " + @"\n";
                    }
                    // Drops the two-character separator after the last entry. The Count > 0 guard
                    // ensures the string holds at least one entry, so Remove never gets a negative
                    // index.
                    deptsDissimilarNames = deptsDissimilarNames.Remove(deptsDissimilarNames.Length - 2);

                    // With one company selected there is nothing else to go on to, so only an OK
                    // notice is shown and the user's answer is not returned.
                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of main departments / cost centers. However, one or more main departments / cost centers" +
                                                   " have the same code in both companies but a different name.\n\nThe list of conflicting codes is as follows:\n" + deptsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                        MessageBoxButtons.OK, MessageBoxIcon.Question);
                        // Ignore tells the caller that the single selected company failed the
                        // check, unlike the YesNo result returned when several companies are
                        // selected.
                        return DialogResult.Ignore;
                    }
                    // With several companies selected, the user's Yes or No is returned as is,
                    // letting the caller decide whether to skip this company and carry on.
                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of main departments / cost centers. However, one or more main departments / cost centers" +
                                                   " have the same code in both companies but a different name.\n\nThe list of conflicting codes is as follows:\n" + deptsDissimilarNames + "\n\n" +
                                                   @"The intergration does not support this kind of incompatibility between companies. Please fix it and try it again.\n\nDo you want to continue anyway with other companies?", "Question",
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }


                //==> Identify depts with same name but different code
                var resultDifferentCodes = depts.Where(d1 => companySelectedDepts.Any(d2 => d2.departmentName == d1.departmentName && d2.departmentID != d1.departmentID)).ToList();
                // Reached only when no code is shared with a different name. Example: depts {10
                // Sales} and selected {11 Sales} lists 10 Sales, the code as held in depts.
                if (resultDifferentCodes.Count > 0)
                {
                    // The string still holds the empty value from above, since the first check
                    // returned whenever it added anything; resetting it keeps this list
                    // independent of that check.
                    deptsDissimilarNames = string.Empty;
                    foreach (MainDepartmentsTable d in resultDifferentCodes)
                    {
                        deptsDissimilarNames = deptsDissimilarNames + d.departmentID + @" - " + d.departmentName + @" - " + @"\n";
                    }
                    deptsDissimilarNames = deptsDissimilarNames.Remove(deptsDissimilarNames.Length - 2);

                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of main departments / cost centers. However, one or more main departments / cost centers" +
                                                   " have the same name in both companies but different code.\n\nThe list of conflicting codes is as follows:\n" + deptsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                        MessageBoxButtons.OK, MessageBoxIcon.Question);
                        return DialogResult.Ignore;
                    }
                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of main departments / cost centers. However, one or more main departments / cost centers" +
                                                   " have the same name in both companies but different code.\n\nThe list of conflicting codes is as follows:\n" + deptsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.\n\nDo you want to continue anyway with other companies?", "Question",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }
                
                //==> Identify depts with codes found in only one of the companies
                var codesOnlyInOne = depts.Select(d => d.departmentID).Except(companySelectedDepts.Select(d => d.departmentID))
                    .Union(companySelectedDepts.Select(d => d.departmentID).Except(depts.Select(d => d.departmentID))).ToList();
                // Equal counts do not mean equal code sets. Example: depts codes {10, 20} and
                // selected codes {10, 30} have the same count but give the list 20, 30, basis-only
                // codes first, each code once because Except and Union drop duplicates.
                if (codesOnlyInOne.Count > 0)
                {
                    // Only codes are joined here, comma-separated, with no names and no trailing
                    // separator to remove.
                    deptsDissimilarNames = string.Join(", ", codesOnlyInOne);

                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of main departments / cost centers. However, one or more main department / cost center" +
                                                   " codes exist in only one of the companies.\n\nThe list of non-matching department codes is as follows:\n" + deptsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                        MessageBoxButtons.OK, MessageBoxIcon.Question);
                        return DialogResult.Ignore;
                    }
                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of main departments / cost centers. However, one or more main department / cost center" +
                                                   " codes exist in only one of the companies.\n\nThe list of non-matching department codes is as follows:\n" + deptsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again."
                                                   + "\n\nDo you want to continue anyway with other companies?", "Question",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }
            }
            else
            {
                // With unequal counts, names are not compared at all; only codes that appear on
                // one side are collected and shown.
                string deptsWithDifferentCodeName = string.Empty;

                // Codes in depts that the selected company lacks. Example: depts {10, 20, 30} and
                // selected {10, 20} gives {30}.
                var deptsInComp1 = depts.Select(d => d.departmentID).Except(companySelectedDepts.Select(d => d.departmentID)).ToList();
                // Maps the missing codes back to full depts entries so the message can show each
                // name as well as the code.
                var deptsNotMatching = depts.Where(d => deptsInComp1.Contains(d.departmentID)).ToList();

                // The same lookup the other way: codes in the selected company that depts lacks,
                // mapped back to its own entries.
                var deptsInComp2 = companySelectedDepts.Select(d => d.departmentID).Except(depts.Select(d => d.departmentID)).ToList();
                var selectedDeptsNotMatching = companySelectedDepts.Where(d => deptsInComp2.Contains(d.departmentID)).ToList();
                // The combined list holds basis-only entries first, then selected-only entries,
                // and that order is kept in the message.
                deptsNotMatching.AddRange(selectedDeptsNotMatching);

                // If the counts differ only through duplicate codes, both sides hold the same set
                // of codes, this list is empty and the method falls through to OK.
                if (deptsNotMatching.Count > 0)
                {
                    // More than 30 entries are not listed at all. Example: 31 mismatched
                    // departments show an error with no list and return No even when several
                    // companies are selected.
                    if (deptsNotMatching.Count > 30)
                    {
                        MessageBox.Show(@"The number of main departments / cost centers that differ between companies is too high to list. " +
                            "The integration does not support this kind of incompatibility between companies." +
                            "Please fix it and try it again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        // No is returned here regardless of numOfCompaniesSelected, so this case
                        // is never reported as Ignore.
                        return DialogResult.No;
                    }

                    deptsWithDifferentCodeName = string.Empty;
                    foreach (MainDepartmentsTable d in deptsNotMatching)
                    {
                        deptsWithDifferentCodeName = deptsWithDifferentCodeName + d.departmentID + @" - " + d.departmentName + @" - " + @"\n";
                    }
                    // Same trimming as above; the Count > 0 guard keeps the string long enough for
                    // Remove.
                    deptsWithDifferentCodeName = deptsWithDifferentCodeName.Remove(deptsWithDifferentCodeName.Length - 2);

                    // As in the other checks, one selected company gives an OK-only notice and
                    // Ignore, while several give a Yes/No question whose answer is returned.
                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have a different number of main departments / cost centers."
                                                   + " There are department codes that are not matching between the companies, indicating potentially different main departments/cost centers and structural incompatibility between companies."
                                                   + "\n\nThe list of non-matching department codes is as follows:\n" + deptsWithDifferentCodeName 
                                                   + "\n\n" + @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                        MessageBoxButtons.OK, MessageBoxIcon.Question);
                        return DialogResult.Ignore;
                    }
                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have a different number of main departments / cost centers."
                                                   + " There are department codes that are not matching between the companies, indicating potentially different main departments/cost centers and structural incompatibility between companies."
                                                   + "\n\nThe list of non-matching department codes is as follows:\n" + deptsWithDifferentCodeName
                                                   + "\n\n" + @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again."
                                                   + "\n\nDo you want to continue anyway with other companies?", "Question",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }


            }
            // This is reached when the counts match and none of the checks finds a conflict.
            // Codes present in only one company are reported before this point.
            return DialogResult.OK;
        }

        /// <summary>
        /// Journal counterpart of VerifyDepts with the same order of checks and return values,
        /// except that equal counts skip any test for codes found on one side only.
        /// </summary>
        private DialogResult VerifyJournals(string companySelected, string companySelectedStrConnection)
        {
            // result is never changed below, so the final return always yields OK; every conflict
            // returns earlier from its own branch.
            var result = DialogResult.OK;

            // Unlike the department list, the selected company's journals are compared as loaded,
            // with no special-case step.
            var companySelectedJournals = this.glc.populateJournal(companySelectedStrConnection);

            // Equal counts run the code and name checks; unequal counts list journals whose code
            // is absent from the other company.
            if (journals.Count == companySelectedJournals.Count)
            {
                //==> Identify journals with same code but different name
                string journalsDissimilarNames = string.Empty;

                // Entries come from journals, so the basis-side name is shown. Example: journals
                // {1 Sales} and selected {1 Purchases} lists 1 Sales.
                var resultDissimilarNames = journals.Where(d1 => companySelectedJournals.Any(d2 => d2.journalID == d1.journalID && d2.journalName != d1.journalName)).ToList();
                if (resultDissimilarNames.Count > 0)
                {
                    foreach (JournalTable j in resultDissimilarNames)
                    {
                        journalsDissimilarNames = journalsDissimilarNames + j.journalID.ToString() + @" - " + j.journalName + @" - " + @"\n";
                    }
                    // Strips the two-character separator after the last entry; Count > 0
                    // guarantees the string is long enough.
                    journalsDissimilarNames = journalsDissimilarNames.Remove(journalsDissimilarNames.Length - 2);

                    // A single selected company gives an OK-only notice and Ignore instead of a
                    // question.
                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of journals. However, one or more journals" +
                                                   " have the same code in both companies but a different name" + 
                                                   ".\n\nThe list of conflicting codes is as follows:\n" + journalsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                        MessageBoxButtons.OK, MessageBoxIcon.Question);
                        return DialogResult.Ignore;
                    }

                    // With several companies selected, the Yes/No answer goes back to the caller
                    // unchanged.
                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of journals. However, one or more journals" +
                                                   " have the same code in both companies but a different name" + 
                                                   ".\n\nThe list of conflicting codes is as follows:\n" + journalsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again."
                                                   + "\n\nDo you want to continue anyway with other companies?", "Question",
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                }

                //==> Identify journals with same name but different code
                var resultDifferentCodes = journals.Where(d1 => companySelectedJournals.Any(d2 => d2.journalName == d1.journalName && d2.journalID != d1.journalID)).ToList();
                // Reached only when no code is shared with a different name. Example: journals {1
                // Sales} and selected {2 Sales} lists 1 Sales.
                if (resultDifferentCodes.Count > 0)
                {
                    journalsDissimilarNames = string.Empty;
                    foreach (JournalTable j in resultDifferentCodes)
                    {
                        journalsDissimilarNames = journalsDissimilarNames + j.journalID + @" - " + j.journalName + @" - " + @"\n";
                    }
                    // Same trimming of the final separator as in the check above.
                    journalsDissimilarNames = journalsDissimilarNames.Remove(journalsDissimilarNames.Length - 2);

                    // Equal counts with differing code sets and no name clash pass both checks
                    // here and reach the final return as OK. Example: journals codes {1, 2} and
                    // selected codes {1, 3}, all names distinct.
                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of journals. However, one or more journals" +
                                                   " have the same name in both companies but different code.\n\nThe list of conflicting codes is as follows:\n" + journalsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                        MessageBoxButtons.OK, MessageBoxIcon.Question);
                        return DialogResult.Ignore;
                    }

                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have the same number of journals. However, one or more journals" +
                                                   " have the same name in both companies" + 
                                                   " but different code.\n\nThe list of conflicting codes is as follows:\n" + journalsDissimilarNames + "\n\n" +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again."
                                                   + "\n\nDo you want to continue anyway with other companies?", "Question",
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }


            }
            else
            {
                string journalsWithDifferentCodeName = string.Empty;

                // Journal codes held in journals that the selected company lacks. Example:
                // journals {1, 2, 3} and selected {1, 2} gives {3}.
                var journalsInComp1 = journals.Select(d => d.journalID).Except(companySelectedJournals.Select(d => d.journalID)).ToList();
                // Recovers the full journal entries for those codes so names can be listed.
                var journalsNotMatching = journals.Where(d => journalsInComp1.Contains(d.journalID)).ToList();

                var journalsInComp2 = companySelectedJournals.Select(d => d.journalID).Except(journals.Select(d => d.journalID)).ToList();
                // Codes only the selected company has, mapped back to its own journal entries.
                var selectedJournalsNotMatching = companySelectedJournals.Where(d => journalsInComp2.Contains(d.journalID)).ToList();
                // Basis-only journals come first in the combined list, then selected-only ones.
                journalsNotMatching.AddRange(selectedJournalsNotMatching);

                if (journalsNotMatching.Count > 0)
                {
                    // Over 30 differing journals return No after an error box, whatever the number
                    // of selected companies.
                    if (journalsNotMatching.Count > 30)
                    {
                        MessageBox.Show(@"The number of journals that differ between companies is too high to list. " +
                            "The integration does not support this kind of incompatibility between companies." +
                            "Please fix it and try it again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return DialogResult.No;
                    }


                    journalsWithDifferentCodeName = string.Empty;
                    foreach (JournalTable j in journalsNotMatching)
                    {
                        journalsWithDifferentCodeName = journalsWithDifferentCodeName + j.journalID + @" - " + j.journalName + @" - " + @"\n";
                    }
                    // The Count > 0 guard ensures at least one entry, so removing two characters
                    // is always in range.
                    journalsWithDifferentCodeName = journalsWithDifferentCodeName.Remove(journalsWithDifferentCodeName.Length - 2);

                    // One selected company gives Ignore after an OK-only notice; several give a
                    // Yes/No question whose answer is returned.
                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have a different number of journals." 
                                                   + " There are journal codes that are not matching between the companies, indicating potentially different journals and structural incompatibility between companies."
                                                   + "\n\nThe list of non-matching journal codes is as follows:\n" + journalsWithDifferentCodeName
                                                   + "\n\n" + @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", 
                                                   "Information", MessageBoxButtons.OK, MessageBoxIcon.Question);
                        return DialogResult.Ignore;
                    }
                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " have a different number of journals."
                                                   + " There are journal codes that are not matching between the companies, indicating potentially different journals and structural incompatibility between companies."
                                                   + "\n\nThe list of non-matching journal codes is as follows:\n" + journalsWithDifferentCodeName
                                                   + "\n\n" + @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again."
                                                   + "\n\nDo you want to continue anyway with other companies?", "Question",
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }


            }
            // Always OK at this point, as result is assigned only once above.
            return result;
        }


        /// <summary>
        /// Shorter journal check that compares counts of matches with the size of the selected
        /// company's list instead of listing the differing entries.
        /// </summary>
        private DialogResult verifyJournals(string companySelected, string companySelectedStrConnection)
        {
            var result = DialogResult.OK;

            var companySelectedJournals = this.glc.populateJournal(companySelectedStrConnection);

            // Counts journals entries whose code and name both appear in the selected company. The
            // query is deferred, so each Count() runs the comparison again.
            var matchedJournals = journals.Where(c1 => companySelectedJournals.Any(c2 => c2.journalName == c1.journalName && c2.journalID == c1.journalID));
            // The test is against the selected company's count, not the basis count. Example:
            // journals with five entries and a selected company with four, all four matching in
            // code and name, gives 4 == 4 and passes.
            if (matchedJournals.Count() != companySelectedJournals.Count())
            {
                // One selected company gives an OK-only notice and Ignore; otherwise the Yes/No
                // answer is returned.
                if (numOfCompaniesSelected == 1)
                {
                    MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                               " don't have a common Journals." +
                                               @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                    MessageBoxButtons.OK, MessageBoxIcon.Question);
                    return DialogResult.Ignore;
                }
                return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                               " don't have a common Journals." +
                                               @"The intergration does not support this kind of incompatibility between companies. Please fix it and try it again.\n\nDo you want to continue anyway?", "Question",
                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            }
            else
            {
                // Runs only when the code-and-name count already equals the selected company's
                // count, and then compares by code alone.
                var matchedJournalCodes = journals.Where(c1 => companySelectedJournals.Any(c2 => c2.journalID == c1.journalID));
                // Entries in journals whose code is present but whose name differs raise this
                // count above the first one, so the counts no longer match and the second message
                // is shown.
                if (matchedJournalCodes.Count() != companySelectedJournals.Count())
                {
                    // Same single-company handling as the first check: an OK-only notice, then
                    // Ignore.
                    if (numOfCompaniesSelected == 1)
                    {
                        MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " don't share common Journals." +
                                                   @"The integration does not support this kind of incompatibility between companies. Please fix it and try it again.", "Information",
                        MessageBoxButtons.OK, MessageBoxIcon.Question);
                        return DialogResult.Ignore;
                    }
                    return MessageBox.Show(@"The company " + companySelected + " and the company " + this.txtBasisCompany.Text +
                                                   " don't share common Journals." +
                                                   @"The intergration does not support this kind of incompatibility between companies. Please fix it and try it again.\n\nDo you want to continue anyway?", "Question",
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }
            }
            // result is never reassigned, so reaching this line means OK.
            return result;
        }
    }

}
