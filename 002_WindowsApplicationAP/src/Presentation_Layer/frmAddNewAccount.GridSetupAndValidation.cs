/*
 * Partial form code that fills the budget and end-of-month grids, builds month and year lists, and
 * checks account numbers and names typed into the account form. buildMonthslist gives calendar
 * order, setUpMonths rotates it so the month after the business year end comes first, and the grid
 * initialisers write that order into rows 1 onward. The validators return true for a rejected
 * value, after showing a message box and usually moving focus to the offending control, and false
 * otherwise. They read shared form state such as gcoas, coas, idAccount and accountType, and parse
 * text with float.Parse or int.Parse, which throw on non-numeric text.
 */
#region Using Directives

using C1.Win.C1Ribbon;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

#endregion Using Directives

namespace WindowsApplication_AP.Presentation_Layer
{
  public partial class frmAddNewAccount : C1RibbonForm
  {
    #region Methods

    // allows stretching of the combo dropdown to fit longest item

    public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
    {
      string colTxt = string.Empty;

      // Starts at 20 pixels so a list of only short items still gets a usable width; with zero
      // items the loop is skipped and the result is 20 plus the scrollbar width.
      int maxWidth = 20;
      int textWidth = 0;

      for (int i = 0; i < cmb.ListCount; i++)
      {
        // get the text for the row at the passed in index

        string r = cmb.GetItemText(i, colName);

        // get the width of the text

        textWidth = TextRenderer.MeasureText(r, cmb.Font).Width;

        // if the text width is bigger than the current max width assign it to the max width
        if (textWidth > maxWidth)
        {
          maxWidth = textWidth;
        }
      }
      // Adds the vertical scrollbar width so the widest item is not covered when the list scrolls,
      // e.g. a longest item of 130 pixels with a 17-pixel scrollbar gives 147.
      return maxWidth + SystemInformation.VerticalScrollBarWidth;
    }

    /// <summary>
    /// Row 0 of the name column gets the length label, then rows 1 onward get the months in
    /// business-year order from setUpMonths, so twelve months fill rows 1 to 12.
    /// </summary>
    private void initGrdMonthsMonthlyBudget()
    {
      int colIndex;

      // colIndex is used as the row index, starting at 1 because row 0 already holds the label.
      colIndex = 1;

      List<string> months = setUpMonths(glSetup.businessYearEnd);

      this.grdMonthsMonthlyBudget[0, CommonData.columnName] = CommonData.monthlyBudgetLength;

      foreach (string monthName in months)
      {
        this.grdMonthsMonthlyBudget[colIndex, this.grdMonthsEndOfMonth.Cols[CommonData.columnIndex].Index] = monthName;
        colIndex++;
      }

      this.grdMonthsMonthlyBudget.Focus();
    }

    private void initGrdBalancesMonthlyBudget()
    {
      // Repainting is turned off while every row is written and back on afterwards, so the grid
      // repaints once rather than per cell.
      grdBalancesMonthlyBudget.Redraw = false;

      for (int i = 0; i < this.grdBalancesMonthlyBudget.Rows.Count; i++)
      {
        // Each row is zeroed in both the name column and the account total column.
        this.grdBalancesMonthlyBudget[i, CommonData.columnName] = 0;
        this.grdBalancesMonthlyBudget[i, CommonData.accountTotal] = 0;
      }

      grdBalancesMonthlyBudget.Redraw = true;
    }

    /// <summary>
    /// Same row layout as the monthly budget months grid, applied to the end-of-month months grid.
    /// </summary>
    private void initGrdMonthsEndOfMonth()
    {
      int colIndex;

      colIndex = 1;

      List<string> months = setUpMonths(glSetup.businessYearEnd);

      this.grdMonthsEndOfMonth[0, CommonData.columnName] = CommonData.endOfMonthLength;

      foreach (string monthName in months)
      {
        this.grdMonthsEndOfMonth[colIndex, this.grdMonthsEndOfMonth.Cols[CommonData.columnIndex].Index] = monthName;
        colIndex++;
      }

      this.grdBalancesEndOfMonth.Focus();
    }

    private void initGrdBalancesEndOfMonth()
    {
      // Repainting is suspended during the zeroing loop; afterwards the grid is disabled, so the
      // zeroed balances show but cannot be edited by the user.
      grdBalancesEndOfMonth.Redraw = false;

      for (int i = 0; i < this.grdBalancesEndOfMonth.Rows.Count; i++)
      {
        this.grdBalancesEndOfMonth[i, CommonData.columnName] = 0;
      }

      grdBalancesEndOfMonth.Redraw = true;
      grdBalancesEndOfMonth.Enabled = false;
    }

    private string accountConsolThru(float consolidate)
    {
      string consolAccount = string.Empty;

      // A consolidate value of 0 means no consolidation and gives an empty string; otherwise the
      // number is written twice, e.g. 105 gives 105, the comma-space separator, 105, then the
      // dash-space separator.
      if (consolidate == 0)
      {
        consolAccount = string.Empty;
      }
      else
      {
        consolAccount = consolidate.ToString() + CommonData.consolCommaSpace + consolidate.ToString() + CommonData.consolDashSpace;
      }

      return consolAccount;
    }

    private int getCurrentYear()
    {
      DateTime today = DateTime.Today;
      return today.Year;
    }

    private List<string> buildYearList()
    {
      //The year list is build year by year
      List<string> years = new List<string>();

      // A lowest year of 0 is treated as no earlier year, so the list then holds only the current
      // year.
      int lowestYear = apc.GetLowestYear();
      int currentYear = getCurrentYear();

      if (lowestYear != 0)
      {
        // Years run newest first down to the lowest year; a lowest year three before the current
        // one gives four entries, and a lowest year after the current one leaves the list empty.
        for (int year = currentYear; year >= lowestYear; year--)
        {
          years.Add(year.ToString());
        }
      }
      else
      {
        years.Add(currentYear.ToString());
      }

      return years;
    }

    private string getMonthName(int monthNum)
    {
      // monthNum is a zero-based index into calendar order: 0 gives January and 11 December, and
      // values outside 0 to 11 throw ArgumentOutOfRangeException.
      List<string> months = buildMonthslist();
      return months[monthNum];
    }

    private List<string> buildMonthslist()
    {
      List<string> months = new List<string>();

      months = new List<string>();

      // Always twelve entries in calendar order; setUpMonths and getMonthName both index into this
      // order.
      months.Add(CommonData.january);
      months.Add(CommonData.february);
      months.Add(CommonData.march);
      months.Add(CommonData.april);
      months.Add(CommonData.may);
      months.Add(CommonData.june);
      months.Add(CommonData.july);
      months.Add(CommonData.august);
      months.Add(CommonData.september);
      months.Add(CommonData.october);
      months.Add(CommonData.november);
      months.Add(CommonData.december);

      return months;
    }

    private List<string> setUpMonths(string yearEnd)
    {
      List<string> months = buildMonthslist();

      // The default year-end value returns calendar order unchanged.
      if (yearEnd.Equals(CommonData.yearEndMonthDefault))
      {
        return months;
      }

      // yearEnd is the count of leading months moved to the end: for "3", GetRange(3, 9) takes
      // April to December and January to March is appended. int.Parse throws on non-numeric text
      // and GetRange throws for numbers outside 0 to 12.
      int yearEndNum = int.Parse(yearEnd);
      List<string> monthsList = months.GetRange(yearEndNum, months.Count - yearEndNum);
      monthsList.AddRange(months.GetRange(0, yearEndNum));
      return monthsList;
    }

    private List<int> getMonths(int businessYearEndMonth)
    {
      // int.Parse throws FormatException if the year combo text is not a whole number.
      int year = int.Parse(this.cmbYearsEndOfMonth.Text);

      List<int> months = new List<int>();

      // Month numbers start after the year-end month: a year end of 12 gives 1 to 12, while a year
      // end of 3 gives 4 to 12 followed by 1 to 3.
      if (businessYearEndMonth == 12)
      {
        for (int month = 1; month <= businessYearEndMonth; month++)
        {
          months.Add(month);
        }
      }
      else
      {
        for (int month = businessYearEndMonth + 1; month <= 12; month++)
        {
          months.Add(month);
        }

        for (int month = 1; month <= businessYearEndMonth; month++)
        {
          months.Add(month);
        }
      }
      return months;
    }

    private bool accountIdInRange()
    {
      // Accepts IDs from the first group's header account to the twelfth group's total account,
      // endpoints included; gcoas needs at least twelve entries or the index throws. Returns true
      // when the ID falls outside that span.
      if (float.Parse(this.txtAccountID.Text) < gcoas[0].headerAccount || float.Parse(this.txtAccountID.Text) > gcoas[11].totalAccount)
      {
        System.Windows.Forms.MessageBox.Show(CommonData.accountIDRange + CommonData.space + gcoas[0].headerAccount.ToString() + CommonData.space + CommonData.and + CommonData.space + gcoas[11].totalAccount.ToString()
            , CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);

        txtAccountID.Select();
        return true;
      }
      return false;
    }

    private bool consolidateThruValid()
    {
      // An empty consolidate-through combo is not checked and passes.
      if (this.cmbConsolThru.Text != string.Empty)
      {
        float accountNumber = float.Parse(this.txtAccountID.Text);

        float consolidateThru = getConsolidateThru();

        // The through account must be strictly above the account ID, so with ID 1100 a through
        // value of 1100 is rejected here.
        if (consolidateThru <= accountNumber)
        {
          MessageBox.Show(CommonData.consolThruTooLow + this.txtAccountID.Text
              , CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Warning);
          cmbConsolThru.Focus();
          return true;
        }

        // find the group to check bounds

        GroupChartOfAccounts gcoa = GetGroupAccountBelongsTo(accountNumber);

        // The through account must also lie strictly inside the account's group, excluding the
        // header and total numbers: in a group spanning 1000 to 1999, 1500 passes while 1999 and
        // 2000 get the range error.
        if (consolidateThru > gcoa.headerAccount && consolidateThru < gcoa.totalAccount)
        {
          return false;
        }

        MessageBox.Show(CommonData.consolThruNotInRange + gcoa.headerName
            , CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);

        cmbConsolThru.Focus();
        cmbConsolThru.Select();
        // Clearing DataSource empties the combo's list after a range failure.
        cmbConsolThru.DataSource = null;

        return true;
      }

      return false;
    }

    // there may be a problem in the future with multiple accts underneath one end account

    private GroupChartOfAccounts GetGroupAccountBelongsTo(float accountNumber)
    {
      // Among groups whose header-to-total span contains the number, prefers one whose type equals
      // the form's accountType; otherwise falls back to the first containing group, and gives null
      // when no group contains it.
      GroupChartOfAccounts gAcct = null;

      List<GroupChartOfAccounts> foundAccts = gcoas.FindAll(
          gc => (gc.headerAccount <= accountNumber && gc.totalAccount >= accountNumber));

      // FindAll returns an empty list rather than null when nothing matches, so the type search
      // then finds nothing and the fallback search runs.
      if (foundAccts != null)
      {
        gAcct = foundAccts.Find(gc => gc.type.Equals(accountType));

        if (gAcct != null) return gAcct;
      }

      gAcct = gcoas.Find(
          gc => (gc.headerAccount <= accountNumber && gc.totalAccount >= accountNumber));

      return gAcct;
    }

    private bool AccountIdInvalid(string acctNumber, string subHeaderType)
    {
      // Digits are checked before emptiness, so the empty-text branch is only reached for text
      // that IsDigitsOnly accepts.
      if (!IsDigitsOnly(acctNumber))
      {
        System.Windows.Forms.MessageBox.Show(CommonData.accountIDInvalidCharacters, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);

        // subHeaderType picks the sub-header or total text box to refocus; any other value shows
        // the message but moves focus nowhere.
        if (subHeaderType == CommonData.subHeaderType)
        {
          txtSHAcctNumber.Focus();
          this.txtSHAcctNumber.Select(0, this.txtSHAcctNumber.Text.Length);
        }
        else if (subHeaderType == CommonData.totalType)
        {
          txtSTAcctNumber.Focus();
          this.txtSTAcctNumber.Select(0, this.txtSTAcctNumber.Text.Length);
        }

        return true;
      }

      // Sub-header and total get different messages; with any other type no message appears, but
      // true is still returned.
      if (acctNumber == string.Empty)
      {
        if (subHeaderType == CommonData.subHeaderType)
        {
          System.Windows.Forms.MessageBox.Show(CommonData.error63, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          this.txtSHAcctNumber.Focus();
          this.txtSHAcctNumber.Select();
        }
        else if (subHeaderType == CommonData.totalType)
        {
          System.Windows.Forms.MessageBox.Show(CommonData.error64, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          this.txtSTAcctNumber.Focus();
          this.txtSTAcctNumber.Select();
        }

        return true;
      }
      return false;
    }

    private bool AccountNameEmpty(string acctName, string subHeaderType)
    {
      // An empty name with a type that is neither sub-header nor total falls through to false
      // without a message.
      if (acctName == string.Empty)
      {
        if (subHeaderType == CommonData.subHeaderType)
        {
          System.Windows.Forms.MessageBox.Show(CommonData.error65, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          txtSHAcctName.Select(); txtSHAcctName.Focus();
          return true;
        }
        else if (subHeaderType == CommonData.totalType)
        {
          System.Windows.Forms.MessageBox.Show(CommonData.error66, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          this.txtSTAcctName.Select(); this.txtSTAcctName.Focus();
          return true;
        }
      }
      return false;
    }

    private bool AccountIdInRange(string acctNumber, string shType)
    {
      // The group is found from the sub-header number, and only its upper bound is checked: with a
      // total account of 1999, 1999 passes and 2000 is rejected.
      float subAcctNumber = float.Parse(acctNumber);
      float headerAcctNumber = float.Parse(this.txtSHAcctNumber.Text);

      GroupChartOfAccounts gAcct = getGroupAccountBelongsTo(headerAcctNumber);

      if (subAcctNumber > gAcct.totalAccount)
      {
        System.Windows.Forms.MessageBox.Show(CommonData.error67 + gAcct.totalAccount.ToString(),
            CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);

        if (shType == CommonData.subHeaderType)
          this.txtSHAcctNumber.Select();
        else if (shType == CommonData.totalType)
          this.txtSTAcctNumber.Select();

        return true;
      }
      return false;
    }

    private bool AccountIdAlreadyUsed(string acctNumber, string shType)
    {
      float accountNumber = 0;
      accountNumber = float.Parse(acctNumber);

      // A conflict is any chart account with the same number, or any group whose header or total
      // number equals it.
      ChartOfAccounts coa = coas.Find(
          c => (c.accountNumber == accountNumber));

      GroupChartOfAccounts gcoa = gcoas.Find(
          gc => (gc.headerAccount == accountNumber || gc.totalAccount == accountNumber));
      // When editing a record (idAccount not 0), a hit on the record's own current number is
      // dropped, so keeping that number is not flagged; for groups, sub-headers compare only the
      // header number and totals only the total number.
      if (idAccount != 0)
      {
        ChartOfAccounts coaTemp = coas.Find(c => (c.id == idAccount));
        if (coaTemp != null)
        {
          if (coaTemp.accountNumber == accountNumber)
          {
            coa = null;
          }
        }

        GroupChartOfAccounts gcoaTemp = null;

        if (shType == CommonData.subHeaderType)
        {
          gcoaTemp = gcoas.Find(gc => (gc.id == idAccount));
          if (gcoaTemp != null)
          {
            if (gcoaTemp.headerAccount == accountNumber)
            {
              gcoa = null;
            }
          }
        }
        else if (shType == CommonData.totalType)
        {
          gcoaTemp = gcoas.Find(gc => (gc.id == idAccount));
          if (gcoaTemp != null)
          {
            if (gcoaTemp.totalAccount == accountNumber)
            {
              gcoa = null;
            }
          }
        }
      }

      // Either remaining hit rejects the number, and the message starts with the contents of the
      // text box for that type.
      if (coa != null || gcoa != null)
      {
        if (shType == CommonData.subHeaderType)
        {
          System.Windows.Forms.MessageBox.Show(this.txtSHAcctNumber.Text + CommonData.error68, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          this.txtSHAcctNumber.Focus();
          this.txtSHAcctNumber.SelectAll();
        }
        else if (shType == CommonData.totalType)
        {
          System.Windows.Forms.MessageBox.Show(this.txtSTAcctNumber.Text + CommonData.error69, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          this.txtSTAcctNumber.Focus();
          this.txtSTAcctNumber.SelectAll();
        }

        return true;
      }
      return false;
    }

    private bool AccountNameAlreadyUsed(string acctName, string shType)
    {
      // These first lookups compare names exactly, case included.
      ChartOfAccounts coa = coas.Find(
          c => (c.accountName == acctName));

      GroupChartOfAccounts gcoa = gcoas.Find(
          gc => (gc.headerName == acctName || gc.totalName == acctName));

      // While editing, the record's own current name is excused using a case-insensitive
      // comparison; for groups, sub-headers compare the header name and totals the total name.
      if (idAccount != 0)
      {
        ChartOfAccounts coaTemp = coas.Find(c => (c.id == idAccount));

        if (coaTemp != null)
        {
          if (coaTemp.accountName.ToLower() == acctName.ToLower())
          {
            coa = null;
          }
        }

        GroupChartOfAccounts gcoaTemp = gcoas.Find(gc => (gc.id == idAccount));

        if (gcoaTemp != null)
        {
          if (shType == CommonData.subHeaderType)
          {
            if (gcoaTemp.headerName.ToLower() == acctName.ToLower())
            {
              gcoa = null;
            }
          }
          else if (shType == CommonData.totalType)
          {
            if (gcoaTemp.totalName.ToLower() == acctName.ToLower())
            {
              gcoa = null;
            }
          }
        }
      }

      if (coa != null || gcoa != null)
      {
        if (shType == CommonData.subHeaderType)
        {
          System.Windows.Forms.MessageBox.Show(acctName + CommonData.error69A, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          this.txtSHAcctName.Focus();
          this.txtSHAcctName.SelectAll();
        }
        else if (shType == CommonData.totalType)
        {
          System.Windows.Forms.MessageBox.Show(acctName + CommonData.error69B, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
          this.txtSTAcctName.Focus();
          this.txtSTAcctName.SelectAll();
        }

        return true;
      }
      return false;
    }

    private bool accountIdInvalid()
    {
      // Digits are checked before emptiness, so the empty check only runs when IsDigitsOnly
      // accepts the text.
      if (!IsDigitsOnly(this.txtAccountID.Text))
      {
        System.Windows.Forms.MessageBox.Show(CommonData.error70, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
        txtAccountID.Focus(); this.txtAccountID.Select(0, this.txtAccountID.Text.Length);
        return true;
      }

      if (this.txtAccountID.Text.Equals(""))
      {
        System.Windows.Forms.MessageBox.Show(CommonData.error32, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
        this.txtAccountID.Select();
        return true;
      }
      return false;
    }

    private bool accountNameEmpty()
    {
      // Cash accounts skip the name requirement and always pass.
      if (accountType.Equals(CommonData.cash))
      {
        return false;
      }
      if (this.txtAccountName.Text.Equals(""))
      {
        System.Windows.Forms.MessageBox.Show(CommonData.error71, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
        this.txtAccountName.Select(); this.txtAccountName.Focus();
        return true;
      }
      return false;
    }

    private bool accountNameValidCharacters(string input)
    {
      // Returns false when the name matches the pattern, and true after the message when it does
      // not.
      if (IsAlphaNumericWithUnderscore(input))
      {
        return false;
      }

      MessageBox.Show(CommonData.error72, CommonData.error, MessageBoxButtons.OK, MessageBoxIcon.Error);
      this.txtAccountName.Select(); this.txtAccountName.Focus();
      return true;
    }

    public bool IsAlphaNumericWithUnderscore(string input)
    {
      // Passes only if Regex.IsMatch finds the CommonData.regexParentheses pattern in input, so
      // what is allowed depends entirely on that pattern; a null input throws
      // ArgumentNullException.
      bool passed = System.Text.RegularExpressions.Regex
          .IsMatch(input, CommonData.regexParentheses);
      return passed;
    }

    #endregion Methods

  }
}
