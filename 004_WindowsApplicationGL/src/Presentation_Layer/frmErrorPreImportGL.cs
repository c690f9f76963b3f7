/*
 * Shows an imported range of accounts next to the chart of accounts it came with, checks the
 * range, and lets the user correct it. The constructor turns the twelve range fields into a list
 * of rows named from the chart's header accounts. It then fills both grids and marks the first
 * problem in red with a message. On Re-enter, the edited grid values are copied back into that
 * list and checked again. Only when no zero, equal or descending neighbour remains are they
 * written into the range object the caller passed, and the form closes with OK. Grid row n of the
 * range grid always shows list item n-1.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer;

public class frmErrorPreImportGL : C1RibbonForm
{
  /// <summary>
  /// One row per range group, in group order 1 to 12. List index i is shown in grid row i+1 and is
  /// written back to the matching range field by converToOldROA.
  /// </summary>
  private List<RoaOldTable> oldRoaEntries;
  private List<ChartOfAccountsOld> oldCoaEntries;
  /// <summary>
  /// The range object received from the caller. Its fields are overwritten in place once the user's
  /// entries pass the checks.
  /// </summary>
  private RangeOfAccountsOld oldRoa;
  /// <summary>
  /// Set by whichever check finds a problem and read by setErrorAsText to choose the message: 1
  /// zero, 2 equal neighbours, 3 descending neighbours, 4 digit counts differ, 5 neighbours exactly
  /// one apart.
  /// </summary>
  private int errorCode;
  /// <summary>
  /// Digit counts saved by digitsNotEqual for the error 4 message. Each stays 0 when its sampled
  /// number is zero.
  /// </summary>
  private int rDigits;
  private int cDigits;
  private IContainer components;
  private Label lblROAs;
  private C1FlexGrid grdROA;
  private Label lblCOAs;
  private C1FlexGrid grdCOAs;
  private Label lblError;
  private Label lblInfo;
  private C1Button btnFixError;
  private C1Button btnCancel;
  private C1Button btnPrint;

  /// <summary>
  /// Builds the controls only. No data is loaded and oldRoaEntries stays null.
  /// </summary>
  public frmErrorPreImportGL()
  {
    this.InitializeComponent();
    this.oldRoaEntries = (List<RoaOldTable>) null;
    this.oldCoaEntries = (List<ChartOfAccountsOld>) null;
    this.oldRoa = (RangeOfAccountsOld) null;
    this.errorCode = 0;
    this.rDigits = 0;
    this.cDigits = 0;
    this.components = (IContainer) null;
  }

  /// <summary>
  /// The steps run in a fixed order. The rows must exist before repetitions are searched, and names
  /// must be final before displayErrorPage copies them to the grid. The ref parameter is only
  /// stored, so changes reach the caller through the shared object.
  /// </summary>
  public frmErrorPreImportGL(
    ref RangeOfAccountsOld oldRangeOfAccounts,
    List<ChartOfAccountsOld> oldChartOfAccounts)
  {
    this.InitializeComponent();
    this.oldRoaEntries = (List<RoaOldTable>) null;
    this.oldCoaEntries = (List<ChartOfAccountsOld>) null;
    this.oldRoa = (RangeOfAccountsOld) null;
    this.errorCode = 0;
    this.rDigits = 0;
    this.cDigits = 0;
    this.components = (IContainer) null;
    this.oldRoa = oldRangeOfAccounts;
    this.oldCoaEntries = oldChartOfAccounts;
    this.oldRoaEntries = this.transformToRoa(oldRangeOfAccounts, oldChartOfAccounts);
    // When groups ended up with the same name, those rows are renamed to their fixed group names,
    // which differ for every group.
    List<RoaOldTable> repetitions = this.findRepetitions();
    if (repetitions.Count > 0)
      this.updateRoaEntries(repetitions);
    this.displayCoas(oldChartOfAccounts);
    this.displayErrorPage();
  }

  /// <summary>
  /// groupIndex runs from 1 to 12 and the list is built in that order, so groupIndex - 1 is the
  /// list position. For example, group 4 renames item 3 to Current Liabilities.
  /// </summary>
  private void updateRoaEntries(List<RoaOldTable> updateEntries)
  {
    foreach (RoaOldTable updateEntry in updateEntries)
      this.oldRoaEntries[updateEntry.groupIndex - 1].hAcctName = this.getHeaderName(updateEntry.groupIndex);
  }

  private void displayErrorPage()
  {
    this.displayRoa();
    this.errorDisplay();
  }

  /// <summary>
  /// Runs the checks in priority order and stops at the first hit: any zero number first, then each
  /// adjacent pair for equal, descending, or exactly one apart. For example, 1000 and 1001 in items
  /// 2 and 3 give error 5, and grid rows 3 and 4 turn red. This path includes error 5, which
  /// entryError does not check.
  /// </summary>
  private void errorDisplay()
  {
    this.grdROA.Select(1, 1);
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      if ((double) this.oldRoaEntries[index].hAcctNum == 0.0)
      {
        this.errorCode = 1;
        this.setErrorColor(index + 1, false);
        this.setErrorAsText(index);
        return;
      }
    }
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      // Each pair compares index with index+1, so the last item has no partner and the loop stops
      // there.
      if (index == this.oldRoaEntries.Count<RoaOldTable>() - 1)
        break;
      if ((double) this.oldRoaEntries[index].hAcctNum == (double) this.oldRoaEntries[index + 1].hAcctNum)
      {
        this.errorCode = 2;
        this.setErrorColor(index + 1, true);
        this.setErrorAsText(index);
        return;
      }
      if ((double) this.oldRoaEntries[index].hAcctNum > (double) this.oldRoaEntries[index + 1].hAcctNum)
      {
        this.errorCode = 3;
        this.setErrorColor(index + 1, true);
        this.setErrorAsText(index);
        return;
      }
      // A difference of -1 means the next number is exactly the current one plus 1, for example
      // 2000 followed by 2001.
      if ((double) this.oldRoaEntries[index].hAcctNum - (double) this.oldRoaEntries[index + 1].hAcctNum == -1.0)
      {
        this.errorCode = 5;
        this.setErrorColor(index + 1, true);
        this.setErrorAsText(index);
        break;
      }
    }
  }

  /// <summary>
  /// Used after the user re-enters values. The checks short-circuit, so only the first failing one
  /// sets errorCode, colours cells and writes the message. Neither error 5 nor the digit check is
  /// part of this test.
  /// </summary>
  public bool entryError()
  {
    if (this.isZero() || this.isGreaterThan() || this.isEqualTo())
      return true;
    return false;
  }

  public bool isZero()
  {
    // The grid gets focus and a selection at the first data cell before any red marking.
    this.grdROA.Focus();
    this.grdROA.Select(1, 1);
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      if ((double) this.oldRoaEntries[index].hAcctNum == 0.0)
      {
        this.errorCode = 1;
        this.setErrorColor(index + 1, false);
        this.setErrorAsText(index);
        return true;
      }
    }
    return false;
  }

  /// <summary>
  /// Compares the integer digit counts of the second range row and the second chart entry. For
  /// example, 1200.0 truncates to "1200", which is four digits. A zero value leaves its count at 0,
  /// so a zero on only one side counts as a mismatch. Both lists need at least two items. On a
  /// mismatch, the number cells of grid rows 1 to 12 all turn red.
  /// </summary>
  public bool digitsNotEqual()
  {
    this.grdROA.Select(1, 1);
    int length = 0;
    int num = 0;
    if ((double) this.oldRoaEntries[1].hAcctNum != 0.0)
      this.rDigits = length = Math.Truncate((double) this.oldRoaEntries[1].hAcctNum).ToString().Length;
    if ((double) this.oldCoaEntries[1].acctNumber != 0.0)
      this.cDigits = num = Math.Truncate((double) this.oldCoaEntries[1].acctNumber).ToString().Length;
    if (length != num)
    {
      this.grdROA.GetCellRange(1, 1, 12, 1).StyleNew.BackColor = System.Drawing.Color.Red;
      this.errorCode = 4;
      this.setErrorAsText(0);
      return true;
    }
    return false;
  }

  public bool isGreaterThan()
  {
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      if (index == this.oldRoaEntries.Count<RoaOldTable>() - 1)
        break;
      if ((double) this.oldRoaEntries[index].hAcctNum > (double) this.oldRoaEntries[index + 1].hAcctNum)
      {
        this.errorCode = 3;
        this.setErrorColor(index + 1, true);
        this.setErrorAsText(index);
        return true;
      }
    }
    return false;
  }

  private bool isEqualTo()
  {
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      if (index == this.oldRoaEntries.Count<RoaOldTable>() - 1)
        break;
      if ((double) this.oldRoaEntries[index].hAcctNum == (double) this.oldRoaEntries[index + 1].hAcctNum)
      {
        this.errorCode = 2;
        this.setErrorColor(index + 1, true);
        this.setErrorAsText(index);
        return true;
      }
    }
    return false;
  }

  /// <summary>
  /// row is the list index of the pair's first entry. Codes 2, 3 and 5 read the names at row and
  /// row+1. For code 3, the later row is named first because it holds the smaller number. The label
  /// is overwritten on every call, and an unmatched code leaves it empty.
  /// </summary>
  private void setErrorAsText(int row)
  {
    string message = string.Empty;
    string prefix = "ROA " + " : ";
    if (this.errorCode == 1)
    {
      message = prefix + "Required Account is zero. Enter Account Number to continue";
    }
    else if (this.errorCode == 2)
    {
      string first = prefix + "Account Numbers are the same for accounts: '" + this.oldRoaEntries[row].hAcctName + "'";
      string second = "'" + this.oldRoaEntries[row + 1].hAcctName + "'";
      message = first + " and " + second + ". Two accounts cannot have the same number.";
    }
    else if (this.errorCode == 3)
    {
      string first = prefix + "Invalid Account numbers for simple report groupings '" + this.oldRoaEntries[row + 1].hAcctName + "'";
      string second = "'" + this.oldRoaEntries[row].hAcctName + "'";
      message = first + " comes before " + second + ". Account numbers must be in ascending order.";
    }
    else if (this.errorCode == 4)
    {
      string first = "Digit mismatch between Chart of Accounts and Range of Accounts: Chart = " + this.rDigits.ToString() + " and ";
      string second = "Range = " + this.cDigits.ToString() + " digits.";
      message = prefix + first + second;
    }
    else if (this.errorCode == 5)
    {
      string first = prefix + "Detected an account missing between;'" + this.oldRoaEntries[row].hAcctName + "'";
      string second = "'" + this.oldRoaEntries[row + 1].hAcctName + "'";
      message = first + " and " + second + ".";
    }
    this.lblError.Text = message;
  }

  /// <summary>
  /// Writes each entry's name and number into columns 0 and 1, starting at grid row 1 below the
  /// header row. The grid is sized in the designer for exactly 12 data rows.
  /// </summary>
  private void displayRoa()
  {
    int num = 1;
    foreach (RoaOldTable oldRoaEntry in this.oldRoaEntries)
    {
      this.grdROA[num, 0] = (object) oldRoaEntry.hAcctName;
      this.grdROA[num, 1] = (object) oldRoaEntry.hAcctNum;
      ++num;
    }
  }

  /// <summary>
  /// Appends a grid row before writing to it, so that index row exists, since the grid starts with
  /// only its header row. Header accounts (type H) are indented with leading spaces, and a zero
  /// consolidate-thru value is shown blank.
  /// </summary>
  private void displayCoas(List<ChartOfAccountsOld> coaEntries)
  {
    int row = 1;
    foreach (ChartOfAccountsOld coaEntry in coaEntries)
    {
      this.grdCOAs.Rows.Add();
      if (coaEntry.acctType == "H")
      {
        this.grdCOAs[row, 0] = (object) ("         " + coaEntry.acctNumber.ToString());
        this.grdCOAs[row, 1] = (object) ("                     " + coaEntry.acctName);
      }
      else
      {
        this.grdCOAs[row, 0] = (object) coaEntry.acctNumber.ToString();
        this.grdCOAs[row, 1] = (object) coaEntry.acctName;
      }
      if ((double) coaEntry.consolidateThru != 0.0)
        this.grdCOAs[row, 2] = (object) coaEntry.consolidateThru;
      else
        this.grdCOAs[row, 2] = (object) "";
      this.grdCOAs[row, 3] = (object) coaEntry.acctType;
      ++row;
    }
  }

  /// <summary>
  /// Index 0 is empty, so group indexes 1 to 12 map straight to a name. Any index outside 0 to 12
  /// throws.
  /// </summary>
  private string getHeaderName(int grpIndex)
  {
    string[] strArray = new string[13]
    {
      "",
      "Current Assets",
      "Fixed Assets",
      "Other Assets",
      "Current Liabilities",
      "Long Term Liabilities",
      "Capital",
      "Sales/Income",
      "Cost of Sales",
      "Operating Expenses",
      "Other Income",
      "Other Expenses",
      "Taxes/Miscellaneous"
    };
    return strArray[grpIndex];
  }

  /// <summary>
  /// Looks for a header account whose number equals accNumber exactly as a float. A found header is
  /// removed from the list passed by ref, so a later group with the same number cannot take that
  /// name and falls back to its fixed group name.
  /// </summary>
  private string getAccName(
    float accNumber,
    ref List<ChartOfAccountsOld> headers,
    int grpIndex)
  {
    string accName = string.Empty;
    ChartOfAccountsOld chartOfAccountsOld = headers.Find((Predicate<ChartOfAccountsOld>) (i => i.acctNumber == accNumber));
    if (chartOfAccountsOld != null)
    {
      accName = chartOfAccountsOld.acctName;
      headers.Remove(chartOfAccountsOld);
      return accName;
    }
    return this.getHeaderName(grpIndex);
  }

  /// <summary>
  /// Builds the twelve rows in fixed group order, each taking its number from one range field and
  /// its name from the chart. Only type H chart entries are searched. list1 shrinks as names are
  /// taken, so each header name is used at most once. hType is always H, and tType is a one-letter
  /// value set per group.
  /// </summary>
  public List<RoaOldTable> transformToRoa(
    RangeOfAccountsOld ame2ROA,
    List<ChartOfAccountsOld> ame2COAs)
  {
    List<ChartOfAccountsOld> list1 = ame2COAs.FindAll((Predicate<ChartOfAccountsOld>) (i => i.acctType == "H"));
    List<RoaOldTable> roaOldTableList = new List<RoaOldTable>();
    RoaOldTable roaOldTable = (RoaOldTable) null;
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.currentAssets;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.currentAssets, ref list1, 1);
    roaOldTable.hType = "H";
    roaOldTable.tType = "C";
    roaOldTable.groupIndex = 1;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.fixedAssets;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.fixedAssets, ref list1, 2);
    roaOldTable.hType = "H";
    roaOldTable.tType = "F";
    roaOldTable.groupIndex = 2;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.otherAssets;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.otherAssets, ref list1, 3);
    roaOldTable.hType = "H";
    roaOldTable.tType = "O";
    roaOldTable.groupIndex = 3;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.currentLiabilities;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.currentLiabilities, ref list1, 4);
    roaOldTable.hType = "H";
    roaOldTable.tType = "C";
    roaOldTable.groupIndex = 4;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.longLiabilities;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.longLiabilities, ref list1, 5);
    roaOldTable.hType = "H";
    roaOldTable.tType = "L";
    roaOldTable.groupIndex = 5;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.capitalEquity;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.capitalEquity, ref list1, 6);
    roaOldTable.hType = "H";
    roaOldTable.tType = "C";
    roaOldTable.groupIndex = 6;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.salesIncome;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.salesIncome, ref list1, 7);
    roaOldTable.hType = "H";
    roaOldTable.tType = "S";
    roaOldTable.groupIndex = 7;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.costSales;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.costSales, ref list1, 8);
    roaOldTable.hType = "H";
    roaOldTable.tType = "C";
    roaOldTable.groupIndex = 8;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.operatingExpenses;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.operatingExpenses, ref list1, 9);
    roaOldTable.hType = "H";
    roaOldTable.tType = "O";
    roaOldTable.groupIndex = 9;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.otherIncome;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.otherIncome, ref list1, 10);
    roaOldTable.hType = "H";
    roaOldTable.tType = "I";
    roaOldTable.groupIndex = 10;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.otherExpenses;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.otherExpenses, ref list1, 11);
    roaOldTable.hType = "H";
    roaOldTable.tType = "O";
    roaOldTable.groupIndex = 11;
    roaOldTableList.Add(roaOldTable);
    roaOldTable = new RoaOldTable();
    roaOldTable.hAcctNum = ame2ROA.taxMisc;
    roaOldTable.hAcctName = this.getAccName(ame2ROA.taxMisc, ref list1, 12);
    roaOldTable.hType = "H";
    roaOldTable.tType = "T";
    roaOldTable.groupIndex = 12;
    roaOldTableList.Add(roaOldTable);
    return roaOldTableList;
  }

  /// <summary>
  /// Groups entries by lower-cased name and keeps the names seen more than once. The result is
  /// replaced for each such name, so it holds every entry of the last repeated name found, or is
  /// empty if no name repeats.
  /// </summary>
  private List<RoaOldTable> findRepetitions()
  {
    List<RoaOldTable> roaOldTableList1 = new List<RoaOldTable>();
    IEnumerable<string> duplicates = this.oldRoaEntries
      .GroupBy<RoaOldTable, string>(p => p.hAcctName.ToLower())
      .Where<IGrouping<string, RoaOldTable>>(g => g.Count<RoaOldTable>() > 1)
      .Select<IGrouping<string, RoaOldTable>, string>(g => g.Key);
    foreach (string duplicate in duplicates)
    {
      roaOldTableList1 = this.oldRoaEntries.FindAll((Predicate<RoaOldTable>) (i => i.hAcctName.ToLower() == duplicate));
    }
    return roaOldTableList1;
  }

  /// <summary>
  /// row is a grid row (list index + 1). With twoEntries the row below is marked too, which shows a
  /// failing pair. Only column 1, the number cell, is coloured.
  /// </summary>
  private void setErrorColor(int row, bool twoEntries)
  {
    if (twoEntries)
    {
      this.grdROA.GetCellRange(row, 1).StyleNew.BackColor = System.Drawing.Color.Red;
      this.grdROA.GetCellRange(row + 1, 1).StyleNew.BackColor = System.Drawing.Color.Red;
    }
    else
      this.grdROA.GetCellRange(row, 1).StyleNew.BackColor = System.Drawing.Color.Red;
  }

  /// <summary>
  /// These helpers return the list index of the first failure, or -1, and set errorCode like the
  /// matching checks. They leave grid colours and the message untouched.
  /// </summary>
  private int equalToZeroError()
  {
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      if ((double) this.oldRoaEntries[index].hAcctNum == 0.0)
      {
        this.errorCode = 1;
        return index;
      }
    }
    return -1;
  }

  private int equalError()
  {
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      if (index == this.oldRoaEntries.Count<RoaOldTable>() - 1)
        break;
      if ((double) this.oldRoaEntries[index].hAcctNum == (double) this.oldRoaEntries[index + 1].hAcctNum)
      {
        this.errorCode = 2;
        return index;
      }
    }
    return -1;
  }

  private int greaterThanError()
  {
    for (int index = 0; index < this.oldRoaEntries.Count<RoaOldTable>(); ++index)
    {
      if (index == this.oldRoaEntries.Count<RoaOldTable>() - 1)
        break;
      if ((double) this.oldRoaEntries[index].hAcctNum > (double) this.oldRoaEntries[index + 1].hAcctNum)
      {
        this.errorCode = 3;
        return index;
      }
    }
    return -1;
  }

  /// <summary>
  /// Resets the number cells of grid rows 1 to 12 before a new check, so red marks from the
  /// previous attempt do not remain.
  /// </summary>
  private void clearBackgroundColor()
  {
    for (int index = 1; index < 13; ++index)
    {
      CellRange cellRange = this.grdROA.GetCellRange(index, 1);
      cellRange.StyleNew.BackColor = System.Drawing.Color.White;
    }
  }

  /// <summary>
  /// Relies on list positions 0 to 11 matching the group order used in transformToRoa. Writing into
  /// the shared object is what hands the corrected numbers back to the caller.
  /// </summary>
  private void converToOldROA()
  {
    this.oldRoa.currentAssets = this.oldRoaEntries[0].hAcctNum;
    this.oldRoa.fixedAssets = this.oldRoaEntries[1].hAcctNum;
    this.oldRoa.otherAssets = this.oldRoaEntries[2].hAcctNum;
    this.oldRoa.currentLiabilities = this.oldRoaEntries[3].hAcctNum;
    this.oldRoa.longLiabilities = this.oldRoaEntries[4].hAcctNum;
    this.oldRoa.capitalEquity = this.oldRoaEntries[5].hAcctNum;
    this.oldRoa.salesIncome = this.oldRoaEntries[6].hAcctNum;
    this.oldRoa.costSales = this.oldRoaEntries[7].hAcctNum;
    this.oldRoa.operatingExpenses = this.oldRoaEntries[8].hAcctNum;
    this.oldRoa.otherIncome = this.oldRoaEntries[9].hAcctNum;
    this.oldRoa.otherExpenses = this.oldRoaEntries[10].hAcctNum;
    this.oldRoa.taxMisc = this.oldRoaEntries[11].hAcctNum;
  }

  /// <summary>
  /// DialogResult is set to OK before Close, so a caller using ShowDialog sees the result as
  /// success.
  /// </summary>
  private void doSomeClean()
  {
    this.converToOldROA();
    this.DialogResult = DialogResult.OK;
    this.Close();
  }

  /// <summary>
  /// Grid row num pairs with the entry at list position num-1, matching displayRoa. On any failure
  /// the form stays open with the new red mark and message.
  /// </summary>
  private void btnFixError_Click(object sender, EventArgs e)
  {
    int num = 1;
    foreach (RoaOldTable oldRoaEntry in this.oldRoaEntries)
    {
      // Every grid value is copied back before any check. An empty or non-numeric cell is read
      // as zero, which the zero check then reports, and parsing uses the current culture.
      float value;
      float.TryParse(Convert.ToString(this.grdROA[num, 1]), out value);
      oldRoaEntry.hAcctNum = value;
      ++num;
    }
    this.clearBackgroundColor();
    // Redisplaying shows the parsed values, so a cell that did not parse now reads 0.
    this.displayRoa();
    if (this.entryError())
      return;
    this.doSomeClean();
  }

  /// <summary>
  /// The PDF path is built from the report folder and started directly, with no check that the file
  /// exists.
  /// </summary>
  private void btnPrint_Click(object sender, EventArgs e)
  {
    string str = VeltaTec.reportPath + "AccountingStandardPatterns.pdf";
    System.Diagnostics.Process.Start(str);
  }

  /// <summary>
  /// On a form shown modally, setting DialogResult closes it. The range object is left unchanged
  /// because converToOldROA is not called.
  /// </summary>
  private void btnCancel_Click(object sender, EventArgs e)
  {
    this.DialogResult = DialogResult.Cancel;
  }

  protected override void Dispose(bool disposing)
  {
    if (disposing && this.components != null)
      this.components.Dispose();
    base.Dispose(disposing);
  }

  /// <summary>
  /// grdROA has 13 rows, a header plus one per group, and accepts edits. grdCOAs starts with only
  /// its header row, is read-only, and grows in displayCoas. Both grids take their column layouts
  /// from the form's resources.
  /// </summary>
  private void InitializeComponent()
  {
    ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof (frmErrorPreImportGL));
    this.lblROAs = new Label();
    this.grdROA = new C1FlexGrid();
    this.lblCOAs = new Label();
    this.grdCOAs = new C1FlexGrid();
    this.lblError = new Label();
    this.lblInfo = new Label();
    this.btnFixError = new C1Button();
    this.btnCancel = new C1Button();
    this.btnPrint = new C1Button();
    this.grdROA.BeginInit();
    this.grdCOAs.BeginInit();
    this.SuspendLayout();
    this.lblROAs.BackColor = System.Drawing.Color.Transparent;
    this.lblROAs.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte) 0);
    this.lblROAs.Location = new System.Drawing.Point(630, 23);
    this.lblROAs.Name = "lblROAs";
    this.lblROAs.Size = new System.Drawing.Size(263, 20);
    this.lblROAs.TabIndex = 170;
    this.lblROAs.Text = "Range of Account:";
    this.lblROAs.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
    this.grdROA.AllowDragging = AllowDraggingEnum.None;
    this.grdROA.AllowResizing = AllowResizingEnum.None;
    this.grdROA.AllowSorting = AllowSortingEnum.None;
    this.grdROA.AutoGenerateColumns = false;
    this.grdROA.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
    this.grdROA.ColumnInfo = componentResourceManager.GetString("grdROA.ColumnInfo");
    this.grdROA.ExtendLastCol = true;
    this.grdROA.FocusRect = FocusRectEnum.Solid;
    this.grdROA.Font = new System.Drawing.Font("Verdana", 9f);
    this.grdROA.KeyActionEnter = KeyActionEnum.None;
    this.grdROA.Location = new System.Drawing.Point(633, 46);
    this.grdROA.Margin = new Padding(3, 4, 3, 4);
    this.grdROA.Name = "grdROA";
    this.grdROA.Rows.Count = 13;
    this.grdROA.Rows.DefaultSize = 20;
    this.grdROA.ScrollBars = ScrollBars.None;
    this.grdROA.SelectionMode = SelectionModeEnum.Row;
    this.grdROA.ShowCursor = true;
    this.grdROA.Size = new System.Drawing.Size(352, 262);
    this.grdROA.StyleInfo = componentResourceManager.GetString("grdROA.StyleInfo");
    this.grdROA.TabIndex = 168;
    this.grdROA.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
    this.lblCOAs.BackColor = System.Drawing.Color.Transparent;
    this.lblCOAs.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte) 0);
    this.lblCOAs.Location = new System.Drawing.Point(10, 23);
    this.lblCOAs.Name = "lblCOAs";
    this.lblCOAs.Size = new System.Drawing.Size(200, 20);
    this.lblCOAs.TabIndex = 172;
    this.lblCOAs.Text = "Chart of Account:";
    this.lblCOAs.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
    this.grdCOAs.AllowEditing = false;
    this.grdCOAs.AllowResizing = AllowResizingEnum.None;
    this.grdCOAs.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
    this.grdCOAs.ColumnInfo = componentResourceManager.GetString("grdCOAs.ColumnInfo");
    this.grdCOAs.ExtendLastCol = true;
    this.grdCOAs.FocusRect = FocusRectEnum.None;
    this.grdCOAs.Font = new System.Drawing.Font("Verdana", 8f);
    this.grdCOAs.HighLight = HighLightEnum.Never;
    this.grdCOAs.Location = new System.Drawing.Point(12, 46);
    this.grdCOAs.Margin = new Padding(3, 4, 3, 4);
    this.grdCOAs.Name = "grdCOAs";
    this.grdCOAs.Rows.Count = 1;
    this.grdCOAs.Rows.DefaultSize = 19;
    this.grdCOAs.ScrollBars = ScrollBars.Vertical;
    this.grdCOAs.SelectionMode = SelectionModeEnum.Row;
    this.grdCOAs.Size = new System.Drawing.Size(615, 547);
    this.grdCOAs.StyleInfo = componentResourceManager.GetString("grdCOAs.StyleInfo");
    this.grdCOAs.TabIndex = 171;
    this.grdCOAs.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
    this.lblError.BackColor = System.Drawing.Color.Transparent;
    this.lblError.Font = new System.Drawing.Font("Verdana", 12f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
    this.lblError.ForeColor = System.Drawing.Color.Red;
    this.lblError.Location = new System.Drawing.Point(638, 312);
    this.lblError.Name = "lblError";
    this.lblError.Size = new System.Drawing.Size(477, 78);
    this.lblError.TabIndex = 175;
    this.lblInfo.BackColor = System.Drawing.Color.Transparent;
    this.lblInfo.Font = new System.Drawing.Font("Verdana", 10f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
    this.lblInfo.Location = new System.Drawing.Point(637, 385);
    this.lblInfo.Name = "lblInfo";
    this.lblInfo.Size = new System.Drawing.Size(478, 208);
    this.lblInfo.TabIndex = 176;
    this.lblInfo.Text = componentResourceManager.GetString("lblInfo.Text");
    this.btnFixError.AutoSizeMode = AutoSizeMode.GrowAndShrink;
    this.btnFixError.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
    this.btnFixError.Location = new System.Drawing.Point(991, 46);
    this.btnFixError.Name = "btnFixError";
    this.btnFixError.Size = new System.Drawing.Size(124, 39);
    this.btnFixError.TabIndex = 178;
    this.btnFixError.Text = "Re-enter";
    this.btnFixError.UseVisualStyleBackColor = true;
    this.btnFixError.Click += new EventHandler(this.btnFixError_Click);
    this.btnCancel.AutoSizeMode = AutoSizeMode.GrowAndShrink;
    this.btnCancel.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
    this.btnCancel.Location = new System.Drawing.Point(991, 91);
    this.btnCancel.Name = "btnCancel";
    this.btnCancel.Size = new System.Drawing.Size(124, 39);
    this.btnCancel.TabIndex = 179;
    this.btnCancel.Text = "Cancel";
    this.btnCancel.UseVisualStyleBackColor = true;
    this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
    this.btnPrint.AutoSizeMode = AutoSizeMode.GrowAndShrink;
    this.btnPrint.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
    this.btnPrint.Location = new System.Drawing.Point(991, 136);
    this.btnPrint.Name = "btnPrint";
    this.btnPrint.Size = new System.Drawing.Size(124, 40);
    this.btnPrint.TabIndex = 180;
    this.btnPrint.Text = "Print COAs";
    this.btnPrint.UseVisualStyleBackColor = true;
    this.btnPrint.Click += new EventHandler(this.btnPrint_Click);
    this.AutoScaleMode = AutoScaleMode.None;
    this.ClientSize = new System.Drawing.Size(1123, 605);
    this.Controls.Add((Control) this.btnPrint);
    this.Controls.Add((Control) this.btnCancel);
    this.Controls.Add((Control) this.btnFixError);
    this.Controls.Add((Control) this.lblInfo);
    this.Controls.Add((Control) this.lblError);
    this.Controls.Add((Control) this.lblCOAs);
    this.Controls.Add((Control) this.grdCOAs);
    this.Controls.Add((Control) this.lblROAs);
    this.Controls.Add((Control) this.grdROA);
    this.FormBorderStyle = FormBorderStyle.FixedSingle;
    this.MaximizeBox = false;
    this.MinimizeBox = false;
    this.Name = nameof (frmErrorPreImportGL);
    this.ShowIcon = false;
    this.StartPosition = FormStartPosition.CenterScreen;
    this.Text = "American Management Edition";
    this.grdROA.EndInit();
    this.grdCOAs.EndInit();
    this.ResumeLayout(false);
  }
}
