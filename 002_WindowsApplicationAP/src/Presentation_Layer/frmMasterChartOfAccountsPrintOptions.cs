/*
 * Collects the print options for the master chart of accounts report and builds a ReportOptions
 * from them. The constructor fills the department combo from APController, and the radio-button
 * handlers show or hide the date and department groups. On Print, the chosen mode is validated,
 * dates and the sort option are turned into an option code, and a department id is resolved from
 * the combo text before the report form is built with those options. The department list loaded at
 * startup is kept in a field and reused by every department check.
 */
using System;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using System.Collections.Generic;
using System.Linq;
using WindowsApplication_AP.Properties;

namespace WindowsApplication_AP.Presentation_Layer
{
	public partial class frmMasterChartOfAccountsPrintOptions : C1.Win.C1Ribbon.C1RibbonForm
	{
		#region Private Data Field Members

		/// <summary>
		/// Source of department data for the combo; used only by initCmbDept.
		/// </summary>
		private APController glc = new APController();

		/// <summary>
		/// Null until initCmbDept runs; afterwards it holds the departments, plus two
		/// pseudo-entries at indexes 0 and 1 when any real department exists.
		/// </summary>
		private List<MainDepartments> depts = null;
        private bool sortByName = false;

		#endregion

		public frmMasterChartOfAccountsPrintOptions (bool sortName)
		{
			InitializeComponent();
            // This must be set before initControls, which reads it to pick the sort radio button.
            sortByName = sortName; 
			initControls();           
		}

		#region Private Methods

		private void initDateMonthEnding()
		{
			dateMonthEnding.Value = DBNull.Value;
		}

       
		private void initDateBeginningOfAYear()
		{
			dateBeginningOfAYear.Value = DBNull.Value;
		}



		private void initControls()
		{
			// Checking this button fires its handler, which hides both option groups, so the form
			// opens in the plain list mode.
			radioBtnAccountNumberAndNames.Checked = true;
            if (sortByName)
                rbAcctName.Checked = true;
            else
                rbAcctNumber.Checked = true;

			// This must run before the Count check below, because depts stays null until
			// initCmbDept assigns it.
			initCmbDept();
			if (depts.Count == 0) radioBtnAccountBalancesDept.Visible = false;

			initDateMonthEnding();
			initDateBeginningOfAYear();
		}


		private void initCmbDept()
		{
			MainDepartments dept = null;
			
			// DeptSpecialCase changes this list in place and returns the same instance.
			depts = glc.populateMainDepartments();
			depts = DeptSpecialCase(depts); 
			
			// With no real departments the pseudo-entries are not added and the combo gets no data
			// source, so initControls hides the per-department option.
			if (depts.Count == 0) return;

			dept = new MainDepartments();
			dept.departmentID = ApplicationConstants.optionConsolidated;
			dept.departmentName = Resources.AllDepartmentsConsolidated;
			depts.Insert(0, dept);

			dept = new MainDepartments();
			dept.departmentID = ApplicationConstants.optionAll;
			dept.departmentName = Resources.AllDepartmentsNotConsolidated;
			depts.Insert(1, dept);

			cmbDept.DataSource = depts;
			cmbDept.Splits[0].DisplayColumns[ApplicationConstants.mainDepartmentIDFdName].Visible = false;
			cmbDept.Splits[0].DisplayColumns[ApplicationConstants.mainDepartmentNameFdName].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
			cmbDept.ValueMember = ApplicationConstants.mainDepartmentIDFdName;
			cmbDept.DisplayMember = ApplicationConstants.mainDepartmentNameFdName;
			cmbDept.ColumnHeaders = false;
			cmbDept.ExtendRightColumn = true;

			// Each column is sized to its widest measured entry, and the dropdown is as wide as
			// both columns together.
			int width1 = getDropDownWidthCol1(cmbDept, ApplicationConstants.mainDepartmentIDFdName);
			int width2 = getDropDownWidthCol2(cmbDept, ApplicationConstants.mainDepartmentNameFdName);

			cmbDept.Splits[0].DisplayColumns[ApplicationConstants.mainDepartmentIDFdName].Width = width1;
			cmbDept.Splits[0].DisplayColumns[ApplicationConstants.mainDepartmentNameFdName].Width = width2;
			cmbDept.DropDownWidth = width1 + width2;
		}
		
		private List<MainDepartments> DeptSpecialCase(List<MainDepartments> departments)
		{
			// Finds only the first entry whose departmentID is "0", so at most one entry is
			// removed.
			int index = departments.FindIndex(delegate(MainDepartments i)
			{
				if (i.departmentID == "0")
					return true;
				return false;
			});
			
			if (index != -1)
				departments.RemoveAt(index);
			
			return departments;
		}



		/// <summary>
		/// Returns the pixel width of the widest item text in colName, with a floor of 20. For
		/// example, texts measuring 15 and 42 pixels give 42, and an empty list gives 20.
		/// </summary>
		public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
		{
			int formattedWidth = 20;
			int textWidth = 0;
			for (int i = 0; i < cmb.ListCount; i++)
			{
				string text = cmb.GetItemText(i, colName);
				textWidth = TextRenderer.MeasureText(text, cmb.Font).Width;
				if (textWidth > formattedWidth)
				{
					formattedWidth = textWidth;
				}
			}

			return formattedWidth;
		}

		/// <summary>
		/// Works like getDropDownWidthCol1 but adds the system scrollbar width, so a widest text of
		/// 120 pixels with a 17-pixel scrollbar gives 137.
		/// </summary>
		public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
		{
			int formattedWidth = 20;
			int textWidth = 0;
			for (int i = 0; i < cmb.ListCount; i++)
			{
				string text = cmb.GetItemText(i, colName);
				textWidth = TextRenderer.MeasureText(text, cmb.Font).Width;
				if (textWidth > formattedWidth)
				{
					formattedWidth = textWidth;
				}
			}

			return formattedWidth + SystemInformation.VerticalScrollBarWidth;
		}


		private void btnCancel_Click(object sender, EventArgs e)
		{
			Close();
		}

		/// <summary>
		/// With monthSpecified, this returns the last day of inputDate's month: 2016-02-05 gives
		/// 2016-02-29, because DaysInMonth handles leap years. Without it, it returns January 1 of
		/// that year.
		/// </summary>
		private DateTime getEndDate(DateTime inputDate, bool monthSpecified)
		{
			int month = 0;
			int day = 0;
			int year = inputDate.Year;

			if (monthSpecified) 
			{
				month = inputDate.Month;
				day = DateTime.DaysInMonth(year, month);
			}
			else
			{
				month = 1;
				day = 1;
			}

			return new DateTime(year, month, day);
		}


		private DateTime getStartDate(DateTime inputDate)
		{
			int year = inputDate.Year;
			int month = 1;
			int day = 1;

			return new DateTime(year, month, day);
		}


		/// <summary>
		/// If neither date radio button is checked, the result has no dates and no option code set.
		/// For a month-ending date of 2014-02-10, endDate becomes 2014-02-28 and startDate becomes
		/// 2014-01-01.
		/// </summary>
		private ReportOptions processOptions()
		{
			ReportOptions retOptions = new ReportOptions();
			if (radioBtnMonthEnding.Checked)
			{
				// The cast assumes the date edit holds a DateTime and not DBNull, so
				// verifyBalancesDataInvalid must have passed first.
				retOptions.endDate = getEndDate((DateTime)dateMonthEnding.Value, true);
				retOptions.startDate = getStartDate(retOptions.endDate.Value);
                if (rbAcctNumber.Checked)
                    retOptions.optionsChosen = ApplicationConstants.optMasterByAcctNumberAndNamesMonthEnding;
                else
                    retOptions.optionsChosen = ApplicationConstants.optMasterByAcctNameAndNumbersMonthEnding;
			}
			else if (radioBtnBeginningYear.Checked)
			{
				retOptions.startDate = getStartDate((DateTime)dateBeginningOfAYear.Value);
				retOptions.endDate = getEndDate((DateTime)dateBeginningOfAYear.Value, false);
                if (rbAcctNumber.Checked)
                    retOptions.optionsChosen = ApplicationConstants.optMasterByAcctNumberAndNamesBeginningOfYear;
                else   retOptions.optionsChosen = ApplicationConstants.optMasterByAcctNameAndNumbersBeginningOfYear;
			}

			return retOptions;
		}


		/// <summary>
		/// This checks only for an empty value; on failure it reports the error and moves focus
		/// back to the date control.
		/// </summary>
		private bool dateIsInvalid(C1.Win.C1Input.C1DateEdit theDate)
		{
			if (theDate.Value == DBNull.Value)
			{
				MessageBox.Show(
					Resources.DateCannotBeEmpty,
					Resources.ErrorOnForm,
					MessageBoxButtons.OK,
					MessageBoxIcon.Error);

				theDate.Focus();
				return true;
			}

			return false;
		}


		private bool deptIsInvalid()
		{
			MainDepartments dept = depts.Find(delegate(MainDepartments i)
			{
				if (i.departmentID.Equals(cmbDept.Text))
					return true;
				return false;
			});

			if (dept == null)
			{
				MessageBox.Show(
						Resources.ThisDepartmentNumberInvalid,
						Resources.ErrorOnForm,
						MessageBoxButtons.OK,
						MessageBoxIcon.Error);
			}

			return false;
		}


		private bool verifyBalancesDataInvalid()
		{
			if (radioBtnMonthEnding.Checked)
			{
				if (dateIsInvalid(dateMonthEnding)) return true;
			}
			else if (radioBtnBeginningYear.Checked) 
			{
				if (dateIsInvalid(dateBeginningOfAYear)) return true;
			}
			return false;
		}


		/// <summary>
		/// Both this check and isCmbDeptValid return true when the entry fails, and each shows the
		/// error and refocuses the combo first.
		/// </summary>
		private bool isCmbDeptEmpty()
		{
			if (cmbDept.Text == String.Empty)
			{
				MessageBox.Show(
					Resources.ThisDepartmentNumberInvalid,
					Resources.ErrorOnForm,
					MessageBoxButtons.OK,
					MessageBoxIcon.Error);

				cmbDept.Focus();
				return true;
			}
			return false;
		}


		private bool isCmbDeptValid()
		{
			// The combo text is matched against departmentID with ordinal string equality, so case
			// must match exactly.
			MainDepartments dept = depts.Find(delegate(MainDepartments i)
			{
				if (i.departmentID == cmbDept.Text)
					return true;
				return false;
			});

			if (dept == null)
			{
				MessageBox.Show(
					Resources.ThisDepartmentNumberInvalid,
					Resources.ErrorOnForm,
					MessageBoxButtons.OK,
					MessageBoxIcon.Error);

				cmbDept.Focus();
				return true;
			}
			
			return false;
		}


		/// <summary>
		/// The checks run in order: the active date, then an empty combo, then an unknown
		/// department id. The first failure stops the rest.
		/// </summary>
		private bool verifyBalancesAndDeptDataInvalid()
		{
			if (radioBtnMonthEnding.Checked)
			{
				if (dateIsInvalid(dateMonthEnding)) return true;
			}
			if (radioBtnBeginningYear.Checked)
			{
				if (dateIsInvalid(dateBeginningOfAYear)) return true;
			}
			if (isCmbDeptEmpty()) return true;
			else if (isCmbDeptValid()) return true;

			return false;
		}
		#endregion

		#region Event Handlers

		private void btnPrint_Click(object sender, EventArgs e)
		{
			ReportOptions optionsPassed = new ReportOptions();
            // The plain list mode needs no validation, so only the sort radio button decides the
            // option code.
            if (radioBtnAccountNumberAndNames.Checked) {
                if (rbAcctNumber.Checked)
                    optionsPassed.optionsChosen = ApplicationConstants.optMasterByAcctNumberAndNames;
                else optionsPassed.optionsChosen = ApplicationConstants.optMasterByAcctNameAndNumbers;
            }
			else if (radioBtnAccountBalances.Checked)
			{
				if (verifyBalancesDataInvalid()) return;
				optionsPassed = processOptions();
			}

			// This is a separate if and not an else-if, so when the department mode is chosen it
			// builds its options here on its own.
			if (radioBtnAccountBalancesDept.Checked)
			{
				if (verifyBalancesAndDeptDataInvalid()) return;
				optionsPassed = processOptions();

				// Consolidated or empty text gives idDept 0, and only consolidated also sets
				// departmentId. The not-consolidated entry gives -1. Any other text is looked up
				// by departmentID, and when nothing matches, idDept keeps its default.
				if (cmbDept.Text.Equals(Resources.AllDepartmentsConsolidated) || cmbDept.Text.Equals(String.Empty))
				{
					if (cmbDept.Text.Equals(Resources.AllDepartmentsConsolidated))
						optionsPassed.departmentId = ApplicationConstants.optionConsolidated;

					optionsPassed.idDept = 0;
				}
				else if (cmbDept.Text.Equals(Resources.AllDepartmentsNotConsolidated))
				{
					optionsPassed.idDept = -1;
				}
				else
				{
					MainDepartments dept = depts.Find(delegate(MainDepartments i)
					{
						if (i.departmentID == cmbDept.Text)
							return true;
						return false;
					});

					if (dept != null)
					{
						optionsPassed.idDept = dept.id;
					}
				}
			}

			frmReportMasterChartOfAccounts rptform = new frmReportMasterChartOfAccounts(optionsPassed);

		}

		private void radioBtnAccountNumberAndNames_CheckedChanged(object sender, EventArgs e)
		{
			// This handler also fires when the button is unchecked, and each sibling handler sets
			// both groups' visibility, so the last handler to run decides what is shown.
			grpBoxAccountBalances.Visible = false;
			grpBoxDept.Visible = false;
		}

		private void radioBtnAccountBalances_CheckedChanged(object sender, EventArgs e)
		{
			grpBoxAccountBalances.Visible = true;
			grpBoxDept.Visible = false;
			// Forcing month ending here makes processOptions always see one of the two date modes
			// after a switch.
			radioBtnMonthEnding.Checked = true;
			dateMonthEnding.Select();
		}

		private void radioBtnAccountBalancesDept_CheckedChanged(object sender, EventArgs e)
		{
			grpBoxAccountBalances.Visible = true;
			grpBoxDept.Visible = true;
			// SelectedIndex 0 is the consolidated pseudo-entry inserted by initCmbDept.
			if (depts.Count > 0) cmbDept.SelectedIndex = 0;
			radioBtnMonthEnding.Checked = true;
			dateMonthEnding.Select();
		}


		#region date selection

		private void radioBtnMonthEnding_CheckedChanged(object sender, EventArgs e)
		{
			dateMonthEnding.Select();
			// Clearing the other date leaves only the chosen mode's date with a value, and
			// validation checks only that one.
			dateBeginningOfAYear.Value = DBNull.Value;
		}


		private void radioBtnBeginningYear_CheckedChanged(object sender, EventArgs e)
		{
			dateBeginningOfAYear.Select();
			dateMonthEnding.Value = DBNull.Value;
		}
		#endregion


		#region Color Events

		/// <summary>
		/// The focused control is highlighted according to its type: BackColor for DateTimePicker
		/// and C1TextBox, EditorBackColor for C1Combo. Senders of any other type are left
		/// unchanged.
		/// </summary>
		private void colorBackground_Enter(object sender, EventArgs e)
		{
			if (sender is DateTimePicker)
			{
				((DateTimePicker)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
			}
			else if (sender is C1.Win.C1Input.C1TextBox)
			{
				((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
			}
			else if (sender is C1.Win.C1List.C1Combo)
			{
				((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
			}
		}


		private void colorBackground_Leave(object sender, EventArgs e)
		{
			if (sender is DateTimePicker)
			{
				((DateTimePicker)sender).BackColor = System.Drawing.Color.White;
			}
			else if (sender is C1.Win.C1Input.C1TextBox)
			{
				((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
			}
			else if (sender is C1.Win.C1List.C1Combo)
			{
				((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
			}
		}
		#endregion



		private void dateMonthEnding_Click(object sender, EventArgs e)
		{
			// Clicking a date control also selects its mode, and that mode's handler clears the
			// other date.
			radioBtnMonthEnding.Checked = true;
		}

		private void dateBeginningOfAYear_Click(object sender, EventArgs e)
		{
			radioBtnBeginningYear.Checked = true;
		}

		private void dateMonthEnding_KeyPress(object sender, KeyPressEventArgs e)
		{
			// When Enter is pressed, Handled suppresses the default key processing. Focus goes to
			// the department combo in the department mode and to Print in every other mode.
			if (e.KeyChar == Convert.ToChar(Keys.Enter))
			{
				if (radioBtnAccountBalancesDept.Checked)
					cmbDept.Focus();
				else
					btnPrint.Focus();

				e.Handled = true;
			}
		}

		private void dateBeginningOfAYear_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == Convert.ToChar(Keys.Enter))
			{
				if (radioBtnAccountBalancesDept.Checked)
					cmbDept.Focus();
				else
					btnPrint.Focus();

				e.Handled = true;
			}
		}


		private bool deptEntryFound(string dept)
		{
			// Empty text counts as found here, so Enter on an empty combo moves on and the empty
			// case is caught later by isCmbDeptEmpty at print time.
			if (dept.Equals(String.Empty)) return true;

			MainDepartments d =depts.Find(delegate(MainDepartments i)
			{
				if (i.departmentID == dept)
					return true;
				return false;
			});

			if (d == null)
				return false;
			return true;
		}

		private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == Convert.ToChar(Keys.Enter))
			{
				e.Handled = true;

				if (deptEntryFound(cmbDept.Text))
				{
					// Sends ApplicationConstants.gotoNextFormControl through SendKeys to move
					// focus onward after a valid entry.
					SendKeys.Send(ApplicationConstants.gotoNextFormControl);
				}
				else
				{
					MessageBox.Show(
						Resources.ThisDepartmentNumberInvalid,
						Resources.ErrorOnForm,
						MessageBoxButtons.OK,
						MessageBoxIcon.Error);

					cmbDept.Focus();
				}
			}
		}


		private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
		{
			// Committing a dropdown choice moves on at once, the same way Enter does for a valid
			// typed entry.
			SendKeys.Send(ApplicationConstants.gotoNextFormControl);
		}
		#endregion
	}
}
