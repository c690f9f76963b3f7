/*
 * Validates what the user typed for a new account, turns the account information controls into
 * ChartOfAccounts and GroupChartOfAccounts objects, and saves budget rows through the apc
 * controller. Group membership is resolved by matching an account number against the header and
 * total range of the entries in the form's gcoas list, with subgroups preferred over plain groups.
 * Choosing the third entry of the type combo moves the typed account into the subheader panel,
 * which must be filled before a subheader group can be built. Budget saving reads the balances
 * grid: row 0 holds the yearly amount in column 1 and its stored id in column 3, and rows 1 to 12
 * hold each month's stored id in column 0 and its amount in column 2.
 */
namespace WindowsApplication_AP.Presentation_Layer
{
  using System;
  using System.Collections.Generic;
  using System.Windows.Forms;
  using System.Linq;
  using WindowsApplication_AP.Business_Layer;
  using C1.Win.C1FlexGrid;
  using System.Drawing;
  using System.Runtime.CompilerServices;

  public partial class frmAddNewAccount : C1.Win.C1Ribbon.C1RibbonForm
  {
    // Subheader validations
    [MethodImpl(MethodImplOptions.NoInlining)]
    private bool VerifySubheaderEntries()
    {
      // Checks run in order and the first one that reports a problem ends the method with true, so
      // later checks are skipped; the header number and name are checked before the total number
      // and name, and only the total number gets a range check.
      if (AccountIdInvalid(txtSHAcctNumber.Text, STR.STR0349)) return true;
      if (AccountNameEmpty(txtSHAcctName.Text, STR.STR0811)) return true;
      if (AccountIdAlreadyUsed(txtSHAcctNumber.Text, STR.STR0812)) return true;
      if (AccountNameAlreadyUsed(txtSHAcctName.Text, STR.STR0813)) return true;
      if (AccountIdInvalid(txtSTAcctNumber.Text, STR.STR0814)) return true;
      if (AccountNameEmpty(txtSTAcctName.Text, STR.STR0815)) return true;
      if (AccountIdInRange(txtSTAcctNumber.Text, STR.STR0816)) return true;
      if (AccountIdAlreadyUsed(txtSTAcctNumber.Text, STR.STR0817)) return true;
      if (AccountNameAlreadyUsed(txtSTAcctName.Text, STR.STR0818)) return true;
      return false;
    }

    /// <summary>Account Information Tab Validations</summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    private bool verifyFormFailed()
    {
      // True means the form failed; the checks short-circuit in this order, so a range or
      // duplicate check never runs on an invalid id.
      if (accountIdInvalid()) { return true; }
      if (accountIdInRange()) { return true; }
      if (accountIdAlreadyUsed()) { return true; }
      if (accountNameAlreadyUsed()) { return true; }


      return false;
    } // verifyFormFailed

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void activeGridCellBackground(C1FlexGrid grid)
    {
      // Styles the grid's current cursor cell, so it must be called while the cursor still sits on
      // the cell being styled.
      grid.SetCellStyle(grid.Row, grid.Col, STR.STR0819);
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void activeGridCellBackground(C1FlexGrid grid, int row, int col)
    {
      // Overload for a cell other than the cursor cell, given by explicit row and column.
      grid.SetCellStyle(row, col, STR.STR0820);
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void inactiveGridCellBackground(C1FlexGrid grid)
    {
      // Applies the leave style to the current cursor cell.
      grid.SetCellStyle(grid.Row, grid.Col, STR.STR0821);
    }
    [MethodImpl(MethodImplOptions.NoInlining)]
    private void setStylesCellEnter(C1FlexGrid grid)
    {
      // Adds a named style to the grid's Styles collection; the name-based SetCellStyle calls
      // above look styles up by name in that collection.
      CellStyle cellEnter = grid.Styles.Add(STR.STR0822);
      cellEnter.BackColor = Color.BlanchedAlmond;
    }
    [MethodImpl(MethodImplOptions.NoInlining)]
    private void setStylesCellLeave(C1FlexGrid grid)
    {
      CellStyle cellLeave = grid.Styles.Add(STR.STR0823);
      cellLeave.BackColor = System.Drawing.Color.White;
    }
    [MethodImpl(MethodImplOptions.NoInlining)]
    private long getGroupId(float accountNumber)
    {
      // Linear scan for the first group that is not a subgroup and whose inclusive range holds the
      // number. When none matches the loop ends with i equal to Count and 0 is returned; for
      // example, with one group 1000 to 1999, 1500 yields its id and 5000 yields 0.
      int i = 0;
      for (i = 0; i < gcoas.Count; i++)
      {
        if (accountNumber >= gcoas[i].headerAccount && accountNumber <= gcoas[i].totalAccount && !gcoas[i].subGroup)
        {
          break;
        }
      }
      return i < gcoas.Count ? gcoas[i].id : 0;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private GroupChartOfAccounts getGroupAccountBelongsTo(float accountNumber)
    {
      GroupChartOfAccounts groupAccountBelongTo = null;

      // Subgroups are searched first because their ranges sit inside a parent group's range, and
      // the narrower match is the one wanted.
      List<GroupChartOfAccounts> subGroupAccts = gcoas.FindAll(gcoa => gcoa.subGroup == true);

      if (subGroupAccts != null)
      {
        // Find returns the first subgroup in list order whose inclusive range holds the number, or
        // null.
        groupAccountBelongTo = subGroupAccts.Find(subGroupAcct => accountNumber >= subGroupAcct.headerAccount && accountNumber <= subGroupAcct.totalAccount);
        if (groupAccountBelongTo != null) return groupAccountBelongTo;
      }
      // Falls back to the first entry of any kind whose range holds the number, and returns null
      // when none does. For example, with group 1000 to 1999 and subgroup 1100 to 1199, 1150 gives
      // the subgroup and 1250 gives the group.
      groupAccountBelongTo = gcoas.Find(gcoa => accountNumber >= gcoa.headerAccount && accountNumber <= gcoa.totalAccount);
      return groupAccountBelongTo;

    } // getGroupAccountBelongsTo

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void colorBackground_Enter(Object sender, EventArgs e)
    {
      // Focus highlight shared by several controls; the matching Leave handler below resets the
      // same property to white. Senders of other types are left unchanged.
      if (sender is DateTimePicker)
      {
        ((DateTimePicker)sender).BackColor = Color.BlanchedAlmond;
        return;
      }

      if (sender is C1.Win.C1Input.C1TextBox)
      {
        ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
        return;
      }

      if (sender is C1.Win.C1List.C1Combo)
      {
        ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
        return;
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void colorBackground_Leave(Object sender, EventArgs e)
    {
      if (sender is DateTimePicker)
      {
        ((DateTimePicker)sender).BackColor = Color.White;
        return;
      }

      if (sender is C1.Win.C1Input.C1TextBox)
      {
        ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
        return;
      }

      if (sender is C1.Win.C1List.C1Combo)
      {
        ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
        return;
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private bool accountActive(string type)
    {
      // Only index 0 counts as active; every other index, and no selection, gives false.
      if (cmbType.SelectedIndex == 0) return true;
      if (cmbType.SelectedIndex == 1) return false;
      return false;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private string typeSelected(string txtType)
    {
      string type = string.Empty;

      // Maps one of four type texts to a second text; any other input returns string.Empty.
      if (txtType.Equals(STR.STR0736)) type = STR.STR0828;
      else
        if (txtType.Equals(STR.STR0829)) type = STR.STR0830;
        else
          if (txtType.Equals(STR.STR0831)) type = STR.STR0832;
          else
            if (txtType.Equals(STR.STR0833)) type = STR.STR0834;
      return type;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private long getIdGroup(float accountNum)
    {
      // Loads a fresh group list through a new APController rather than using gcoas.
      long idGroup = 0;
      APController apc = new APController();
      List<GroupChartOfAccounts> goas = apc.PopulateGroupChartOfAccounts();

      foreach (GroupChartOfAccounts i in goas)
      {
        // The bounds are exclusive here, so a number equal to a group's header or total account
        // matches no group; the first match wins, and 0 is returned when none matches.
        if (accountNum > i.headerAccount && accountNum < i.totalAccount)
        {
          idGroup = i.id;
          break;
        }
      }
      return idGroup;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private bool txtAccountIdEmpty()
    {
      bool empty = false;
      // On empty text it shows a message, puts focus back on the id box and returns true.
      if (txtAccountID.Text.ToString() == "")
      {
        MessageBox.Show(STR.STR0836);
        txtAccountID.Focus();
        empty = true;
      }
      return empty;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private int getYear()
    {
      // int.Parse throws FormatException if the combo text is not a whole number.
      return int.Parse(cmbYearsEndOfMonth.Text);
    }

    /// <summary> Consolidate thru represents a Fiscal year.</summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    private float getConsolidateThru()
    {
      // ConsolidateThru is actually a fiscal year in the combo
      if (cmbConsolThru.Text != string.Empty)
      {
        // Only the text before the first space is parsed, so "5 X" gives 5.0; float.Parse throws
        // if that token is not numeric.
        string[] fmonth = cmbConsolThru.Text.Split(' ');
        return float.Parse(fmonth[0]);
      }
      // An empty combo gives 0.
      return 0.0f;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void cmbType_KeyPress(object sender, KeyPressEventArgs e)
    {
      // Key char 13 is Enter; it opens the dropdown, and marking it handled stops further
      // processing of the keystroke.
      if (e.KeyChar == 13)
      {
        cmbType.OpenCombo();
        e.Handled = true;
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void cmbType_SelectionChangeCommitted(object sender, EventArgs e)
    {
      // Index 2 is the choice that opens the subheader panel; other indexes take the else branch.
      if (cmbType.SelectedIndex == 2)
      {
        // An existing account numbered 1000 blocks this choice: an error is shown, the type
        // returns to index 0 and focus goes back to the account id box.
        ChartOfAccounts coa = coas.Find(acct => acct.accountNumber == 1000);
        if (coa != null)
        {
          MessageBox.Show(STR.STR0843, STR.STR0844, MessageBoxButtons.OK, MessageBoxIcon.Error);
          cmbTypeSelectedIndex(0);
          txtAccountID.Focus();
          txtAccountID.Select();
        }
        else            // Continue on with the processing
        {
          // Takes the cash flow and consolidate combos out of the tab order, since the subheader
          // panel is used instead.
          cmbCashFlowType.TabStop = false;
          cmbConsolThru.TabStop = false;

          // Without an account number there is nothing to place in the panel, so the selection is
          // reverted.
          if (txtAccountID.Text.Equals(string.Empty))
          {
            cmbTypeSelectedIndex(0);
            txtAccountID.Select();
          }
          else
          {
            // accountType is set before the panel opens; getHeaderDataFromAccountInfoTab later
            // branches on this field.
            accountType = STR.STR0845;
            DisplaySubHeaderPanel();
          }
        }
      }
      else
      {
        // Every other selection sends the keystroke string in STR0846 through SendKeys.
        System.Windows.Forms.SendKeys.Send(STR.STR0846);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void DisplaySubHeaderPanel()
    {
      // float.Parse throws on text that is not numeric; the caller has already rejected empty
      // text.
      float accountNumber = float.Parse(txtAccountID.Text);

      GroupChartOfAccounts gcoa = getGroupAccountBelongsTo(accountNumber);
      // A number that falls in no group cannot become a subheader, so the type is reset and the id
      // box reselected.
      if (gcoa == null)
      {
        cmbTypeSelectedIndex(0);
        txtAccountID.Select();
        return;
      }
      // Keeps the group's total account in a form field for later use.
      totalAccount = gcoa.totalAccount;

      panelSubheader.Visible = true;

      // The id and name must be copied into the header boxes before the main boxes are cleared,
      // and the label is built from the copied value.
      txtSHAcctNumber.Text = txtAccountID.Text;
      txtSHAcctNumber.Enabled = false;
      txtSHAcctName.Text = txtAccountName.Text;
      txtAccountID.Text = string.Empty;
      txtAccountName.Text = string.Empty;
      lblPleaseEnter.Text = STR.STR0847 + txtSHAcctNumber.Text + STR.STR0848 + gcoa.totalAccount.ToString();

      // Sends the user straight to the subtotal account number box.
      txtSTAcctNumber.SelectAll();
      txtSTAcctNumber.Focus();
      txtSTAcctNumber.Show();
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void displaySubHeaderPanel()
    {
      float accountNumber = float.Parse(txtAccountID.Text);

      GroupChartOfAccounts gcoa = getGroupAccountBelongsTo(accountNumber);

      string type = string.Empty;

      // Collects accounts of the same group whose numbers lie strictly between the entered number
      // and the group total, kept in coas order.
      var subheader = coas.FindAll(coa => coa.accountNumber > accountNumber && coa.accountNumber < gcoa.totalAccount).Where(coa => coa.idGroup == gcoa.id).ToList();

      panelSubheader.Visible = true;
      txtSHAcctNumber.Text = txtAccountID.Text;

      if (subheader.Count == 0)
      {
        // With no such accounts the subheader may run up to one below the group total, for example
        // 1998 for a total of 1999.
        endAccountSubheader = gcoa.totalAccount - 1;
        lblPleaseEnter.Text = STR.STR0849 + txtAccountID.Text + STR.STR0850 + endAccountSubheader.ToString();
      }
      else // The subheader group has other accounts in it, displaying the first acct subheader-1.
      {
        // Otherwise it ends one below the first collected account, for example 1149 when 1150 is
        // first after an entry of 1100.
        endAccountSubheader = subheader[0].accountNumber - 1;
        lblPleaseEnter.Text = STR.STR0851 + txtAccountID.Text + STR.STR0852 + endAccountSubheader.ToString();
      }
      txtSHAcctNumber.Enabled = false;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private GroupChartOfAccounts getHeaderDataFromAccountInfoTab()
    {
      // Find returns the object held in gcoas, so the name changes below edit that list entry in
      // place.
      GroupChartOfAccounts gcoas1 = gcoas.Find(emp => emp.id == idAccount);

      if (accountType.Equals(STR.STR0853))
      {
        gcoas1.headerName = txtSHAcctName.Text;
        gcoas1.totalName = txtSTAcctName.Text;
      }
      else if (accountType.Equals(STR.STR0854))
      {
        gcoas1.headerName = txtSHAcctName.Text;
        gcoas1.totalName = txtSTAcctName.Text;
      }
      else
      {
        gcoas1.headerName = txtAccountName.Text;
        // For other account types the total name is the STR0855 text followed by the header name.
        gcoas1.totalName = STR.STR0855 + gcoas1.headerName;
      }
      return gcoas1;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private ChartOfAccounts getDataFromAccountInfoTab()
    {
      // A new object is used when idAccount is 0; otherwise the existing entry from coas is edited
      // in place.
      ChartOfAccounts cOas = new ChartOfAccounts();
      if (idAccount != 0)
      {
        cOas = coas.Find(emp => emp.id == idAccount);
      }

      cOas.accountNumber = float.Parse(txtAccountID.Text);
      cOas.accountName = txtAccountName.Text;
      cOas.accountCashFlow = (short)cmbCashFlowType.SelectedIndex;
      // Only type index 0 marks the account active, as in accountActive.
      cOas.accountActive = cmbType.SelectedIndex == 0 ? true : false;
      cOas.accountConsolidateThru = getConsolidateThru();

      // The number must fall within some group's range, since gc.id is read without a null check.
      GroupChartOfAccounts gc = getGroupAccountBelongsTo(cOas.accountNumber);

      cOas.idGroup = gc.id;

      // Copying idAccount means a new entry carries id 0.
      cOas.id = idAccount;
      return cOas;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private GroupChartOfAccounts getSubHeaderDataFromAccountInfoTab()
    {
      string cashFlow = string.Empty;
      // As above, a new group is used when idAccount is 0, otherwise the gcoas entry is edited in
      // place.
      GroupChartOfAccounts gc = new GroupChartOfAccounts();
      if (idAccount != 0)
      {
        gc = gcoas.Find(emp => emp.id == idAccount);
      }

      gc.headerAccount = float.Parse(txtSHAcctNumber.Text);
      gc.headerName = txtSHAcctName.Text;
      gc.totalAccount = float.Parse(txtSTAcctNumber.Text);
      gc.totalName = txtSTAcctName.Text;
      // Flagging it as a subgroup makes getGroupAccountBelongsTo match it before its parent group.
      gc.subGroup = true;
      return gc;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private bool IsAllUpper(string input)
    {
      // Any character that is not uppercase, including digits and spaces, gives false; an empty
      // string gives true.
      for (int i = 0; i < input.Length; i++)
      {
        if (!Char.IsUpper(input[i]))
          return false;
      }
      return true;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private ChartOfAccounts createNewRegularAccountEntry()
    {
      // New and updated regular accounts share one builder, which loads an existing record
      // whenever idAccount is not 0.
      return getDataFromAccountInfoTab();
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private GroupChartOfAccounts createNewSubHeaderAccountEntry()
    {
      return getSubHeaderDataFromAccountInfoTab();
    }

    /// <summary>Returns record id (long) if the user selects a record to save against
    /// and 0 (long) if the user saved against record all </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    private long getIdDept()
    {
      // 0 stands for all records, including an empty combo; -1 marks the department-agnostic
      // choice.
      if (cmbDeptMonthlyBudget.Text == string.Empty || cmbDeptMonthlyBudget.Text == STR.STR0856) return 0; //Record all
      if (cmbDeptMonthlyBudget.Text.Equals(STR.STR0857)) return -1; //Department agnostic
      // Matches a department by exact name; an unknown name falls back to 0.
      MainDepartments md = depts.Find(dept => dept.departmentName.Equals(cmbDeptMonthlyBudget.Text));
      if (md != null) return md.id;
      return 0;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void saveNewEntriesForMonthlyBudgetTab(long idCoa)
    {
      List<BudgetTable> bts = new List<BudgetTable>();
      BudgetTable bt = null;
      // Nothing is saved unless an account number is shown on the budget tab.
      if (lblBAcctNum.Text != string.Empty)
      {
        //New entries
        decimal yearlyAmt = (decimal)grdBalancesMonthlyBudget.GetData(0, 1);
        // The cast unboxes the cell value, so the cell must hold a decimal; a zero yearly amount
        // adds no row.
        if (yearlyAmt != 0.0m)
        {
          bt = new BudgetTable();
          bt.idCoa = idCoa;
          bt.year = int.Parse(cmbYearsMonthlyBudget.Text);
          bt.idDept = getIdDept();
          bt.yearlyAmount = yearlyAmt;
          bts.Add(bt);
        }

        // Rows 1 to 12 are months, and each nonzero amount in column 2 becomes its own row with
        // month set to the row index.
        for (int i = 1; i <= 12; i++)
        {
          decimal monthlyAmount = (decimal)grdBalancesMonthlyBudget.GetData(i, 2);

          if (monthlyAmount != 0.00m)
          {
            bt = new BudgetTable();
            bt.idCoa = idCoa;
            bt.year = int.Parse(cmbYearsMonthlyBudget.Text);
            bt.monthlyAmount = monthlyAmount;
            bt.month = i;
            bt.idDept = getIdDept();
            bts.Add(bt);

          }
        }
        // SaveBudget is called even when every amount was zero and the list is empty.
        apc.SaveBudget(bts);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void saveUpdatedEntriesForMonthlyBudgetTab(long idCoa)
    {
      List<BudgetTable> budgetTblLstToSave = new List<BudgetTable>();
      List<BudgetTable> budgetTblLstToUpdate = new List<BudgetTable>();
      List<BudgetTable> budgetTblLstToDelete = new List<BudgetTable>();

      BudgetTable bt = null;

      if (lblBAcctNum.Text != string.Empty)
      {
        // Column 3 of row 0 holds the stored yearly record id, and 0 means nothing is stored yet.
        long yearlyBudgetId = (long)grdBalancesMonthlyBudget.GetData(0, 3);
        if (yearlyBudgetId == 0) // nothing in db to update, we can add another record
        {
          decimal yearlyAmt = (decimal)grdBalancesMonthlyBudget.GetData(0, 1);
          if (yearlyAmt != 0.0m)
          {
            bt = new BudgetTable();
            bt.idCoa = idCoa;
            bt.year = int.Parse(cmbYearsMonthlyBudget.Text);
            bt.idDept = getIdDept();
            bt.yearlyAmount = yearlyAmt;
            // The id stays 0 here because the row is new.
            bt.id = yearlyBudgetId;
            budgetTblLstToSave.Add(bt);
          }          
        }
        else
        {
          decimal yearlyAmt = (decimal)grdBalancesMonthlyBudget.GetData(0, 1);
          if (yearlyAmt != 0.0m)
          {
            bt = new BudgetTable();
            bt.idCoa = idCoa;
            bt.year = int.Parse(cmbYearsMonthlyBudget.Text);
            bt.idDept = getIdDept();
            bt.yearlyAmount = yearlyAmt;
            bt.id = yearlyBudgetId;
            budgetTblLstToUpdate.Add(bt);
          }
          else // Yearly amt to delete
          {
            // A stored yearly amount that is now zero is deleted by id.
            bt = new BudgetTable();
            bt.id = yearlyBudgetId;
            budgetTblLstToDelete.Add(bt);
          }
        }
        for (int i = 1; i <= 12; i++)
        {
          // Each month follows four cases: no stored id with a nonzero amount is saved, a stored
          // id with a nonzero amount is updated, a stored id with zero is deleted, and no id with
          // zero is skipped.
          long idrecToUpdate = (long)grdBalancesMonthlyBudget.GetData(i, 0);
          if (idrecToUpdate == 0)//Nothing in db to update add another record
          {
            decimal monthlyAmount = (decimal)grdBalancesMonthlyBudget.GetData(i, 2);
            if (monthlyAmount != 0.0m)
            {
              bt = new BudgetTable();
              bt.idCoa = idCoa;
              bt.year = int.Parse(cmbYearsMonthlyBudget.Text);
              bt.monthlyAmount = monthlyAmount;
              bt.month = i;
              bt.idDept = getIdDept();
              budgetTblLstToSave.Add(bt);
            }
          }
          else
          {
            bt = new BudgetTable();
            bt.monthlyAmount = (decimal)grdBalancesMonthlyBudget.GetData(i, 2);
            if (bt.monthlyAmount != 0.0m)
            {
              bt.idCoa = idCoa;
              bt.year = int.Parse(cmbYearsMonthlyBudget.Text);
              bt.month = i;
              bt.idDept = getIdDept();
              bt.id = idrecToUpdate;
              budgetTblLstToUpdate.Add(bt);
            }
            else
            {
              bt = new BudgetTable();
              bt.id = idrecToUpdate;
              budgetTblLstToDelete.Add(bt);
            }
          }
        }
        // Only non-empty lists reach the controller, in the order save, update, delete.
        if (budgetTblLstToSave.Count > 0) apc.SaveBudget(budgetTblLstToSave);
        if (budgetTblLstToUpdate.Count > 0) apc.UpdateBudget(budgetTblLstToUpdate);
        if (budgetTblLstToDelete.Count > 0) apc.DeleteBudget(budgetTblLstToDelete);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private long saveNewAccountInformationTab()
    {
      // The two regular type texts create a ChartOfAccounts entry; the returned id is the one
      // getDataFromAccountInfoTab set unless the save call changes it.
      if (cmbType.Text.Equals(STR.STR0828) || cmbType.Text.Equals(STR.STR0858))
      {
        ChartOfAccounts cOas = createNewRegularAccountEntry();

        apc.SaveGLChartOfAccounts(cOas);
        accountInformationTab();
        return cOas.id;
      }
      else
      {
        // The subheader type saves a group entry instead; any other type saves nothing, and this
        // branch always returns 0.
        if (cmbType.Text.Equals(STR.STR0859))
        {
          GroupChartOfAccounts gc = createNewSubHeaderAccountEntry();

          apc.SaveGLGroupChartOfAccounts(gc);
        }
        accountInformationTab();
        return 0;
      }
    } // saveNewAccountInformationTab

    [MethodImpl(MethodImplOptions.NoInlining)]
    private ChartOfAccounts createUpdatedRegularAccountEntry()
    {
      // Uses the same builder as new entries, so a nonzero idAccount makes it edit the existing
      // coas entry.
      return getDataFromAccountInfoTab();
    }

  }
}
