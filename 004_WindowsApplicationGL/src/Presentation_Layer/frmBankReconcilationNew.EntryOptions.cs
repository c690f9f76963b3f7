/*
 * Computes a bank reconciliation on the form and paints its verdict, opens viewer windows for
 * entry lists, and handles a few key and tab events. Two routines read the shared debit and credit
 * entry collections and several text boxes. They compare an adjusted checkbook balance against an
 * adjusted bank balance and turn the result into green or red styling and the enabled state of the
 * final accept button. Radio clicks, a button click and the Enter key all lead into these
 * routines, so their outputs reflect whatever the text boxes hold at that moment.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
  public partial class frmBankReconcilationNew : C1RibbonForm
  {
    // handle entries from GL and COA


    void IncludeGLCurrentEntriesHandler()
    {
      // Reconciles the ledger side (current GL totals plus manual adjustments) against the bank
      // side, using only entries not cleared yet. Shares its arithmetic and
      // display with IncludeOutstandingEntries, so a change to one usually needs the same change
      // in the other.
      Decimal diff=0;
      Decimal deposits=0;
      Decimal checks=0;

      deposits=stringToNum(txtDepositAmount.Text);
      checks=stringToNum(txtChargeAmount.Text);
      // Decimal.Parse throws FormatException here if any of the three totals is blank or not a
      // number, and nothing catches it.
      txtCheckbookBalance.Text = numToString(Decimal.Parse(txtCOABalance.Text) + Decimal.Parse(txtTotalDeposit.Text) - Decimal.Parse(txtTotalChecks.Text));
      txtPlusDepositsNotPosted.Text=numToString(deposits);
      txtMinusChargesNotPosted.Text=numToString(checks);
      // The re-parse reads the text that was just written, so whatever format the display
      // conversion produces must still parse as a decimal.
      txtAdjustedCheckbookBalance.Text = numToString(Decimal.Parse(txtCheckbookBalance.Text)+deposits-checks);

      Decimal deposit;
      Decimal checksum;
      deposit=bankReconcilationDebitEntries.Where(u => u.cleared.Equals(false)).Sum(u => u.debitAmount);
      // Credit amounts are negated before summing, so a creditAmount of -50 adds 50 to checksum,
      // which is then subtracted on the bank side.
      checksum=bankReconcilationCreditEntries.Where(u => u.cleared.Equals(false)).Sum(u => -u.creditAmount);
      txtBankStatementBalances.Text = numToString(stringToNum(txtBankBalance.Text));
      txtPlusDepositsNotCleared.Text = numToString(deposit);
      txtMinusChecksNotCleared.Text = numToString(checksum);
      txtAdjustedBankBalances.Text = numToString(Decimal.Parse(txtBankStatementBalances.Text)+deposit-checksum);

      // With an adjusted checkbook of 1000 and an adjusted bank of 990, diff is 10. That takes the
      // red branch and disables the accept button.
      diff = Decimal.Parse(txtAdjustedCheckbookBalance.Text) - Decimal.Parse(txtAdjustedBankBalances.Text);
      // Balance must match exactly; decimal comparison allows no rounding tolerance.
      if (diff==0)
      {
        lblBalancesAgree.ForeColor=Color.Green;
        lblLineAdjust1.BackColor=Color.Green;
        lblLineAdjust2.BackColor=Color.Green;
        lblLineAdjust3.BackColor=Color.Green;
        lblBalancesAgree.Text="Yes, in balance";
        txtDifference.Text="0";
        // Only an exact match enables the accept button, so every recalculation can re-lock the
        // final step.
        btnAcceptTabFinalPage.Enabled=true;
      }
      else
      {
        lblBalancesAgree.ForeColor=Color.FromArgb(157,19,9);
        lblLineAdjust1.BackColor=Color.FromArgb(157,19,9);
        lblLineAdjust2.BackColor=Color.FromArgb(157,19,9);
        lblLineAdjust3.BackColor=Color.FromArgb(157,19,9);
        lblBalancesAgree.Text="NO, OUT OF BALANCE";
        txtDifference.Text=numToString(diff);
        btnAcceptTabFinalPage.Enabled=false;
      }
    }

    /// <summary>
    /// Same reconciliation, but the checkbook side starts from the bank-derived COA balance and
    /// totals, and the bank side uses only the entries already cleared.
    /// </summary>
    void IncludeOutstandingEntries()
    {
      Decimal diff = 0;
      Decimal deposits = 0;
      Decimal checks = 0;

      deposits = stringToNum(txtDepositAmount.Text);
      checks = stringToNum(txtChargeAmount.Text);

      Decimal coaBalanceFromBank;
      // An unparsable bank COA balance leaves every displayed total from the previous run
      // unchanged instead of throwing; the later Parse calls still throw.
      if (!Decimal.TryParse(txtCOABalanceFromBank.Text, out coaBalanceFromBank))
        return;
      txtCheckbookBalance.Text = numToString(coaBalanceFromBank + Decimal.Parse(txtTotalDepositFromBank.Text) - Decimal.Parse(txtTotalChecksFromBank.Text));
      txtPlusDepositsNotPosted.Text = numToString(deposits);
      txtMinusChargesNotPosted.Text = numToString(checks);
      txtAdjustedCheckbookBalance.Text = numToString(Decimal.Parse(txtCheckbookBalance.Text) + deposits - checks);

      Decimal deposit;
      Decimal checksum;
      // The filter is the reverse of the GL variant (cleared true), so the two options count
      // disjoint sets of entries.
      deposit = bankReconcilationDebitEntries.Where(u => u.cleared.Equals(true)).Sum(u => u.debitAmount);
      checksum = bankReconcilationCreditEntries.Where(u => u.cleared.Equals(true)).Sum(u => -u.creditAmount);
      txtBankStatementBalances.Text = numToString(stringToNum(txtBankBalance.Text));
      txtPlusDepositsNotCleared.Text = numToString(deposit);
      txtMinusChecksNotCleared.Text = numToString(checksum);
      txtAdjustedBankBalances.Text = numToString(Decimal.Parse(txtBankStatementBalances.Text) + deposit - checksum);

      diff = Decimal.Parse(txtAdjustedCheckbookBalance.Text) - Decimal.Parse(txtAdjustedBankBalances.Text);

      if (diff == 0)
      {
        lblBalancesAgree.ForeColor = Color.Green;
        lblLineAdjust1.BackColor = Color.Green;
        lblLineAdjust2.BackColor = Color.Green;
        lblLineAdjust3.BackColor = Color.Green;
        lblBalancesAgree.Text = "Yes, in balance";
        txtDifference.Text = "0";
        btnAcceptTabFinalPage.Enabled = true;
      }
      else
      {
        lblBalancesAgree.ForeColor = Color.FromArgb(157, 19, 9);
        lblLineAdjust1.BackColor = Color.FromArgb(157, 19, 9);
        lblLineAdjust2.BackColor = Color.FromArgb(157, 19, 9);
        lblLineAdjust3.BackColor = Color.FromArgb(157, 19, 9);
        lblBalancesAgree.Text = "NO, OUT OF BALANCE";
        txtDifference.Text = numToString(diff);
        btnAcceptTabFinalPage.Enabled = false;
      }
    }

    /// <summary>
    /// Each radio click recalculates from scratch using the current text box values.
    /// </summary>
    private void rbIncludeGLCurrentEntries_Click(object sender, EventArgs e)
    {
      IncludeGLCurrentEntriesHandler();
    }

    private void rbIncludeOutstandingEntries_Click(object sender, EventArgs e)
    {
      IncludeOutstandingEntries();
    }

    void ViewCurrentEntriesHandler(Boolean deposits)
    {
      // Each call opens a new non-modal window with Show, so repeated clicks stack several
      // viewers.
      frmBRCurrentEntriesFromGL obj = new frmBRCurrentEntriesFromGL(accountsForCOABalances, optionsForView, deposits);
      obj.VisualStyle = VeltaTec.visualStyle;
      obj.Show();
    }

    void ViewEntriesFromBankStatments(Boolean deposits)
    {
      // The flag picks which collection is passed: deposit entries when true, check entries when
      // false. It is also forwarded to the viewer.
      if (deposits)
      {
        frmBREntriesFromBankStatement obj = new frmBREntriesFromBankStatement(accountsForCOABalances, outstandingDepositEntries, optionsForView, deposits);
        obj.VisualStyle = VeltaTec.visualStyle;
        obj.Show();
      }
      else
      {
        frmBREntriesFromBankStatement obj = new frmBREntriesFromBankStatement(accountsForCOABalances, outstandingCheckEntries, optionsForView, deposits);
        obj.VisualStyle = VeltaTec.visualStyle;
        obj.Show();
      }
    }

    private void btnViewTotalDeposits_Click(object sender, EventArgs e)
    {
      ViewCurrentEntriesHandler(true);
    }

    private void btnViewTotalChecks_Click(object sender, EventArgs e)
    {
      ViewCurrentEntriesHandler(false);
    }

    private void btnTotalDepositFromBank_Click(object sender, EventArgs e)
    {
      ViewEntriesFromBankStatments(true);
    }

    private void btntTotalChecksFromBank_Click(object sender, EventArgs e)
    {
      ViewEntriesFromBankStatments(false);
    }

    void TxtCoaBalanceFromBankUpdate()
    {
      // Compares the displayed text against the stored current value; the body does nothing when
      // they differ.
      if (txtCOABalanceFromBank.Text != txtCOABalanceFromBankCurrent)
      {
      }
    }

    private void btnTxtCOABalanceFromBank_Click(object sender, EventArgs e)
    {
      // Recalculates with the edited bank COA balance, the same as pressing Enter in that box.
      IncludeOutstandingEntries();
    }

    private void txtCOABalanceFromBank_KeyPress(object sender, KeyPressEventArgs e)
    {
      // Character 13 is the carriage return sent by Enter. Marking it handled stops the text box
      // from processing the key further.
      if(e.KeyChar.Equals(Convert.ToChar(13)))//enter
      {
        IncludeOutstandingEntries();
        e.Handled = true;
      }
    }

    private void tabDepositsAndCredits_Enter(object sender, EventArgs e)
    {
      // Entering any of the three entry tabs hides both labels; the same two lines appear in each
      // handler.
      lblShow.Visible = false;
      lblShow2.Visible = false;
    }

    private void tabChecksAndChargers_Enter(object sender, EventArgs e)
    {
      lblShow.Visible = false;
      lblShow2.Visible = false;
    }

    private void tabOtherChargesAndDeposits_Enter(object sender, EventArgs e)
    {
      lblShow.Visible = false;
      lblShow2.Visible = false;
    }

    /// <summary>
    /// Follows the standard WinForms pattern: designer components are released only on explicit
    /// disposal, then the base form cleans up.
    /// </summary>
    protected override void Dispose(bool disposing)
    {
      if (disposing && (components != null))
      {
        components.Dispose();
      }
      base.Dispose(disposing);
    }
  }
}
