/*
 * Builds general-ledger header and detail records from this form's controls and its debit and
 * credit grids, then saves a new entry or updates a stored one through glc. createLedgerEntry
 * reads the header fields with getDataFromForm, and createLedgerDetailsEntry reads grdDebit and
 * then grdCredit with getDataFromGrid. The save and update methods may first call
 * DisplayYearEndWarningMessage, whose No answer stops before glc writes anything. The update paths
 * reload the stored header and lines, carry their cleared flags onto the new lines, and split the
 * lines into updates and inserts by id. Form state shared across these methods includes idLedger,
 * vendors, journals, glSetup, glYearEndClose, postIDfromPR and glc.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Looks the vendor up by name first: a match fills the code combo and idVendor, and no
        /// match keeps the typed name as vendorItemDesc. The code lookup then runs on that code, so
        /// a code match overrides idVendor and rewrites the name combo.
        /// </summary>
        private LedgerTable getDataFromForm1(){
		LedgerTable ledger=new LedgerTable();
		ledger.id=this.idLedger;
		ledger.entryDate=(DateTime)this.dateEditDate.Value;
		ledger.checkNumber=this.txtCheckNumber.Text;
		Business_Layer.MainVendorTable matchedVendor;
		if(this.cmbVendorName.Text!=string.Empty){
		matchedVendor=this.vendors.Find(delegate(MainVendorTable f) {
            return f.vendorName==this.cmbVendorName.Text;
        });
		Business_Layer.MainVendorTable selectedVendor=matchedVendor;
		if(selectedVendor!=null){
		this.cmbVendorCode.Text=selectedVendor.vendorID;
		ledger.idVendor=selectedVendor.id;
		}
		else{
		ledger.vendorItemDesc=this.cmbVendorName.Text;
		}
		}
		if(this.cmbVendorCode.Text!=string.Empty){
		matchedVendor=this.vendors.Find(delegate(MainVendorTable f) {
            return f.vendorID==this.cmbVendorCode.Text;
        });
		Business_Layer.MainVendorTable selectedVendor=matchedVendor;
		if(selectedVendor!=null){
		this.cmbVendorName.Text=selectedVendor.vendorName;
		ledger.idVendor=selectedVendor.id;
		}
		}
		if(this.cmbJournal.Text!=string.Empty)ledger.idJournal=journals.Find(delegate(JournalTable j) {
            return j.journalID==this.cmbJournal.Text;
        }).id;
		// decimal.Parse uses the current culture, so the debit total text must be a plain number
		// in that format.
		ledger.totalAmount=decimal.Parse(this.txtDebitTotalAmount.Text);
		ledger.additionalEntryDesc=this.txtEntryDescription.Text;
		return ledger;}
		/// <summary>
		/// Unlike the other readers, a match here writes combo text back into the vendor object
		/// held in the vendors list. The name lookup runs only when the name combo has a
		/// SelectedValue. Otherwise selectedVendor keeps whatever the code lookup found.
		/// </summary>
		private LedgerTable getDataFromFormMY(){
		LedgerTable ledger = new LedgerTable();
		ledger.id = this.idLedger;
		ledger.entryDate = (DateTime)this.dateEditDate.Value;
		ledger.checkNumber = this.txtCheckNumber.Text;
		MainVendorTable selectedVendor = null;
		string trimmedVendorName = "";
		if (this.cmbVendorCode.Text != string.Empty)
		{
		selectedVendor = this.vendors.Find((vendor) => vendor.vendorID == this.cmbVendorCode.Text);
		if (selectedVendor != null)
		{
		selectedVendor.vendorName = this.cmbVendorName.Text.ToString();
		ledger.idVendor=selectedVendor.id;
		}
		}
		if (this.cmbVendorName.Text != string.Empty)
		{
		// Trailing spaces are trimmed so that padded combo text can still equal a stored
		// vendorName.
		trimmedVendorName = this.cmbVendorName.Text.TrimEnd(' ');
		if (this.cmbVendorName.SelectedValue != null)
		selectedVendor=this.vendors.Find((vendor) => vendor.vendorName == trimmedVendorName);
		if (selectedVendor != null)
		{
		selectedVendor.vendorID = this.cmbVendorCode.Text.ToString();
		ledger.idVendor = selectedVendor.id;
		ledger.vendorItemDesc = selectedVendor.vendorName ;
		}
		else
		{
		// If the name gives no vendor, the code is tried again. Only when both fail is the trimmed
		// name kept as free text.
		selectedVendor = this.vendors.Find(t=>t.vendorID==this.cmbVendorCode.Text);
        if (selectedVendor != null)
        {
            selectedVendor.vendorID = this.cmbVendorCode.Text.ToString();
            ledger.idVendor = selectedVendor.id;
            ledger.vendorItemDesc = selectedVendor.vendorName;
        }
        else
        {
        ledger.vendorItemDesc = trimmedVendorName;
        }
		}
		}
		if (this.cmbJournal.Text != string.Empty) ledger.idJournal = journals.Find(j => j.journalID == this.cmbJournal.Text).id;
		ledger.totalAmount = decimal.Parse(this.txtDebitTotalAmount.Text);
		ledger.additionalEntryDesc = this.txtEntryDescription.Text;
		return ledger;}
		/// <summary>
		/// A non-empty vendor code takes precedence. A matching vendor sets idVendor and refreshes
		/// the name combo, and an unmatched code leaves both vendor fields unset. Only when the
		/// code is empty is the name text stored as vendorItemDesc.
		/// </summary>
		private LedgerTable getDataFromForm(){
		LedgerTable ledger=new LedgerTable();
		ledger.id=this.idLedger;
		ledger.entryDate= (DateTime)this.dateEditDate.Value;
		ledger.checkNumber= this.txtCheckNumber.Text;
		Business_Layer.MainVendorTable matchedVendor;
		if(this.cmbVendorCode.Text != string.Empty)
		{
			matchedVendor = this.vendors.Find((vendor) => vendor.vendorID == this.cmbVendorCode.Text);
			Business_Layer.MainVendorTable selectedVendor = matchedVendor;
			if (selectedVendor != null)
			{
				{
					this.cmbVendorName.Text = selectedVendor.vendorName;
					ledger.idVendor = selectedVendor.id;	
				}
			}
		}
		else
		{
			if (this.cmbVendorName.Text !=string.Empty)
			{
				ledger.vendorItemDesc = this.cmbVendorName.Text;
			}
		}
		// Expects the journal text to equal a journalID in journals, because .id is read straight
		// from the Find result.
		if(this.cmbJournal.Text!=string.Empty)ledger.idJournal=journals.Find(delegate(JournalTable j) {
            return j.journalID==this.cmbJournal.Text;
        }).id;
		ledger.totalAmount=decimal.Parse(this.txtDebitTotalAmount.Text);
		ledger.additionalEntryDesc=this.txtEntryDescription.Text;
		return ledger;}
		/// <summary>
		/// Returns one LedgerDetailsTable for each grid row that has an account and a value in one
		/// of the two checked columns. Row 0 is skipped and rows 1 through Rows.Count - 1 are read.
		/// Each cell is read only when it is non-null and its text is non-empty, so a blank cell
		/// leaves that field at its default.
		/// </summary>
		private List<LedgerDetailsTable> getDataFromGrid(C1FlexGrid grd,long idLedger){
		List<LedgerDetailsTable> ledgerDetails=new List<LedgerDetailsTable>();
		LedgerDetailsTable led= null;
		string amt=string.Empty;
		int r=1;
		while (r <= grd.Rows.Count - 1)
		{
		led=new LedgerDetailsTable();
		if(grd[r, SeedData.eHJNYN113(31985)] != null)
		if (grd[r,SeedData.eHJNYN113(32013)].ToString() != "")
		{
		led.idAccount = long.Parse(grd[r,SeedData.eHJNYN113(32041)].ToString());
		}
		if (grd[r,SeedData.eHJNYN113(32069)] != null)
		if (grd[r,SeedData.eHJNYN113(32091)].ToString() != "")
		{
		amt = grd[r,SeedData.eHJNYN113(32113)].ToString();
		// A value containing the decoded marker has the text between its first '(' and ')' taken
		// and prefixed with another decoded string before parsing.
		if(amt.Contains(SeedData.eHJNYN113(32135)))amt=SeedData.eHJNYN113(32141) + amt.Split(new char[] {'(',')'})[1];
		led.amount = decimal.Parse(amt);
		}
		if (grd[r,SeedData.eHJNYN113(32147)] != null)
		if (grd[r,SeedData.eHJNYN113(32169)].ToString() != "")
		{
		led.idDepartment = long.Parse(grd[r,SeedData.eHJNYN113(32191)].ToString());
		}
		if(grd[r, SeedData.eHJNYN113(32213)] != null)
		{
		// The direct cast needs this cell to hold a boxed long. A cell holding any other type
		// would fail here.
		led.id = (long)grd[r, SeedData.eHJNYN113(32227)];
		}
		
		// postIDfromPR is copied only when non-zero, so a zero leaves postID at its default.
		if(postIDfromPR!=0) led.postID=postIDfromPR;
		led.idLedger= idLedger;
		// Whether the line is a credit depends only on the grid's Name. A grid matching neither
		// name leaves credit at its default.
		if (grd.Name == SeedData.eHJNYN113(32241)) led.credit = false;
		else if (grd.Name == SeedData.eHJNYN113(32261)) led.credit = true;
		if (led.idAccount != 0) 
		{
		if (Convert.ToString(grd[r,SeedData.eHJNYN113(32283)]) != string.Empty || Convert.ToString(grd[r,SeedData.eHJNYN113(32307)]) != string.Empty) ledgerDetails.Add(led);
		else
		{
		// A stored line whose amount cells were cleared is deleted right away, while the grid is
		// being read, before any prompt or save in the callers.
		if(led.id!=0) glc.deleteGLLedgerDetailsById(led.id);
		}
		}
		r++;
		}
		return ledgerDetails;}
		private LedgerTable createLedgerEntry(){
		LedgerTable ledger=getDataFromForm();
		return ledger;}
		private List<LedgerDetailsTable> createLedgerDetailsEntry(long idLedger){
		// Debit lines come first, followed by credit lines. The update path compares lines by
		// position, so this order matters.
		List<LedgerDetailsTable> ledgerDetails=getDataFromGrid(grdDebit, idLedger);
		ledgerDetails.AddRange(getDataFromGrid(grdCredit, idLedger));
		return ledgerDetails;}
		private void DeleteFileGLInputFieldValuesInXml(){
		// File.Delete raises no error when the file is absent, so this also works if no values
		// were ever saved.
		File.Delete(VeltaTec.dataPath + VeltaTec.companyId+SeedData.eHJNYN113(32331)+ glInputFieldValuesFileName);
		}
		/// <summary>
		/// Returns false without writing anything when the year-end prompt is declined. Otherwise
		/// the header is saved first, and the detail lines are then built with ledger.id as it
		/// stands after that save.
		/// </summary>
		private bool saveNewLedgerEntryForm(){
		LedgerTable ledger=createLedgerEntry();
		ledger.createDate=DateTime.Today;
		if(!DisplayYearEndWarningMessage(ledger)) return false;
		glc.saveLedger(ledger);
		// The input-field XML file is saved or removed after the header save and before the
		// details are saved.
		if (glInputFieldValuesSet) SaveGLInputFieldValuesInXml();
		else DeleteFileGLInputFieldValuesInXml();
		List<LedgerDetailsTable> ledgerDetails=createLedgerDetailsEntry(ledger.id);
		
		glc.saveLedgerDetails(ledgerDetails);
		return true;
        }
		/// <summary>
		/// Returns false only when the user answers No to a shown warning, and true in every other
		/// case. In the branch keyed on the decoded value, only the calendar years of the entry and
		/// of the last close are compared.
		/// </summary>
		private bool DisplayYearEndWarningMessage(LedgerTable ledger){
		if (glSetup.businessYearEnd.Equals(SeedData.eHJNYN113(32337)))
		{
		if (ledger.entryDate.Value.Year < glYearEndClose.date.Value.Year)
		{
		DialogResult result = MessageBox.Show(SeedData.eHJNYN113(32345) + ledger.entryDate.Value.Year.ToString() + SeedData.eHJNYN113(32483), SeedData.eHJNYN113(32791), MessageBoxButtons.YesNo, MessageBoxIcon.Warning);
		if (result == DialogResult.No)return false;
		}
		}
		else
		{
		int startmonth = Int32.Parse(glSetup.businessYearEnd);
		// The current business year starts the month after the last close. A close in month 6 of
		// year Y gives 7 and a start of day 1 of month 7 in year Y-1. A close in month 12 of year
		// Y wraps to 1 and starts on day 1 of month 1 in year Y.
		int lastclosedmonth = glYearEndClose.date.Value.Month + 1;
		// A December close gives 13 here, which is January.
		if (lastclosedmonth == 13) lastclosedmonth = 1;
		DateTime? currentbusinessyearstart = new DateTime(glYearEndClose.date.Value.Year - (lastclosedmonth == 1 ? 0 : 1), lastclosedmonth, 1);
		DateTime? lastbusinessyearstart = new DateTime(currentbusinessyearstart.Value.Year - 1, currentbusinessyearstart.Value.Month, 1);
		// The last close date is moved back one year, with the day clamped to that month's length.
		// Day 29 of month 2 becomes day 28 when the prior year has only 28 days.
		DateTime? date = new DateTime(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month, Math.Min(glYearEndClose.date.Value.Day, DateTime.DaysInMonth(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month)));
		if (ledger.entryDate.Value < currentbusinessyearstart.Value)
		{
		DialogResult sresult = MessageBox.Show(SeedData.eHJNYN113(32813) + lastbusinessyearstart.Value.ToShortDateString() + SeedData.eHJNYN113(32967) + date.Value.ToShortDateString() + SeedData.eHJNYN113(32979), SeedData.eHJNYN113(33283), MessageBoxButtons.YesNo, MessageBoxIcon.Warning);
		if (sresult == DialogResult.No)
		{
		return false;
		}
		}
		}
		return true;}
		/// <summary>
		/// Updates an existing entry. Any change to the header or lines stamps changedDate and runs
		/// the year-end prompt, and a No there returns before anything is written. Otherwise the
		/// stored changedDate is kept.
		/// </summary>
		private void saveUpdatedLedgerEntryForm(){
		Boolean isDataChanged=false;
		LedgerTable ledger= createLedgerEntry();
		LedgerTable oldLedger=glc.populateLedger(ledger.id);
		if(oldLedger.changedDate!=null) ledger.changedDate=oldLedger.changedDate.Value;
		if (ledger.entryDate!=oldLedger.entryDate)isDataChanged=true;
		if (ledger.checkNumber !=oldLedger.checkNumber)isDataChanged=true;
		if (ledger.idVendor!=oldLedger.idVendor)isDataChanged=true;
		if (ledger.vendorItemDesc!=oldLedger.vendorItemDesc)isDataChanged=true;
		if (ledger.idJournal !=oldLedger.idJournal)isDataChanged=true;
		if (ledger.additionalEntryDesc!=oldLedger.additionalEntryDesc)isDataChanged=true;
		
		List<LedgerDetailsTable> ledgerDetails=createLedgerDetailsEntry(ledger.id);
		List<LedgerDetailsTable> oldLedgdetails=glc.populateLedgerDetailsByIdLedger(ledger.id);
		foreach (LedgerDetailsTable ledgerDetailsClearedEntry in oldLedgdetails)
		{
		// Each stored line passes its cleared flag to the first new line with the same amount,
		// account, postID and credit side. Two identical stored lines therefore both land on the
		// same new line.
		int index = ledgerDetails.FindIndex(l => l.amount == ledgerDetailsClearedEntry.amount && l.idAccount == ledgerDetailsClearedEntry.idAccount && l.postID == ledgerDetailsClearedEntry.postID && l.credit == ledgerDetailsClearedEntry.credit);
		if (index != -1)
		{
		ledgerDetails[index].cleared= ledgerDetailsClearedEntry.cleared;
		}
		}

		// Lines are compared by position on amount, department and account. Any new line past the
		// end of the stored list also counts as a change.
		for (int index = 0; index < ledgerDetails.Count; index++)
		{
		if (index >= oldLedgdetails.Count)
		{
		isDataChanged = true;
		break;
		}
		if (!ledgerDetails[index].amount.Equals(oldLedgdetails[index].amount))
		{
		isDataChanged = true;
		break;
		}
		else if (!ledgerDetails[index].idDepartment.Equals(oldLedgdetails[index].idDepartment))
		{
		isDataChanged = true;
		break;
		}
		else if (!ledgerDetails[index].idAccount.Equals(oldLedgdetails[index].idAccount))
		{
		isDataChanged = true;
		break;
		}
		}
		
		if(isDataChanged)
		{
		ledger.changedDate=DateTime.Today;
		if(!DisplayYearEndWarningMessage(ledger)) return;
		}
		
		glc.updateLedger(ledger);
		// A line with an id above zero already exists and is updated. A line with id 0 is new and
		// is inserted.
		List<LedgerDetailsTable> ledgerDetailsToUpdate = ledgerDetails.FindAll(l => l.id > 0);
		List<LedgerDetailsTable> ledgerDetailsToSave = ledgerDetails.FindAll(l => l.id == 0);
		// Old lines whose id is not among the updated ones are deleted, also when every line is new.
		if (ledgerDetailsToUpdate.Count > 0 || oldLedgdetails.Count > 0)
		{
		List<LedgerDetailsTable> ledgerDetailsToDelete = oldLedgdetails.Where(o => !ledgerDetailsToUpdate.Any(p => p.id == o.id)).ToList();
		
		if(ledgerDetailsToDelete.Count>0)
		{
		foreach (var del in ledgerDetailsToDelete)
		{
		glc.deleteGLLedgerDetailsById(del.id);
		}
		}
		// This runs whenever stored lines existed, so it can be called with an empty list when
		// every grid line is new.
		glc.updateLedgerDetails(ledgerDetailsToUpdate);
		}
		
		if (ledgerDetailsToSave.Count > 0) glc.saveLedgerDetails(ledgerDetailsToSave);
		}
		/// <summary>
		/// Follows the same change check as saveUpdatedLedgerEntryForm, with the year-end prompt
		/// written inline. It only updates and inserts lines, so stored lines missing from the
		/// grids are not deleted here.
		/// </summary>
		private void saveUpdatedLedgerEntryFormOriginal(){
		Boolean isDataChanged=false;
		LedgerTable ledger= createLedgerEntry();
		LedgerTable oldLedger=glc.populateLedger(ledger.id);
		if(oldLedger.changedDate!=null) ledger.changedDate=oldLedger.changedDate.Value;
		if (ledger.entryDate!=oldLedger.entryDate)isDataChanged=true;
		if (ledger.checkNumber !=oldLedger.checkNumber)isDataChanged=true;
		if (ledger.idVendor!=oldLedger.idVendor)isDataChanged=true;
		if (ledger.vendorItemDesc!=oldLedger.vendorItemDesc)isDataChanged=true;
		if (ledger.idJournal !=oldLedger.idJournal)isDataChanged=true;
		if (ledger.additionalEntryDesc!=oldLedger.additionalEntryDesc)isDataChanged=true;
		
		List<LedgerDetailsTable> ledgerDetails=createLedgerDetailsEntry(ledger.id);
		List<LedgerDetailsTable> oldLedgdetails=glc.populateLedgerDetailsByIdLedger(ledger.id);
		foreach (LedgerDetailsTable ledgerDetailsClearedEntry in oldLedgdetails)
		{
		int index = ledgerDetails.FindIndex(l => l.amount == ledgerDetailsClearedEntry.amount && l.idAccount == ledgerDetailsClearedEntry.idAccount && l.postID == ledgerDetailsClearedEntry.postID && l.credit == ledgerDetailsClearedEntry.credit);
		if (index != -1)
		{
		ledgerDetails[index].cleared= ledgerDetailsClearedEntry.cleared;
		}
		}
		
		for (int index = 0; index < ledgerDetails.Count; index++)
		{
		if (index >= oldLedgdetails.Count)
		{
		isDataChanged = true;
		break;
		}
		if (!ledgerDetails[index].amount.Equals(oldLedgdetails[index].amount))
		{
		isDataChanged = true;
		break;
		}
		else if (!ledgerDetails[index].idDepartment.Equals(oldLedgdetails[index].idDepartment))
		{
		isDataChanged = true;
		break;
		}
		else if (!ledgerDetails[index].idAccount.Equals(oldLedgdetails[index].idAccount))
		{
		isDataChanged = true;
		break;
		}
		}
		
		if(isDataChanged)
		{
		ledger.changedDate=DateTime.Today;
		//------------check if the business year end is same as the last day of yearend; then if the date changes if the previous year then give a warning
		if(glSetup.businessYearEnd.Equals("0"))
		{
		if(ledger.entryDate.Value.Year<glYearEndClose.date.Value.Year)
		{
			DialogResult result =MessageBox.Show("The data entry is now going to change from the current calendar year to the previous year ("+ledger.entryDate.Value.Year.ToString() +"). \nPosting to a prior year is allowed, but it could have consequences on any prior year reports that have been previously run or distributed to outside parties.\nPosting to a prior year could also cause corruption in the year-to-date totals in Grants. \nWe therefore suggest that instead of changing this entry's date, you simply enter this data as a brand new GL entry. \n \nClick YES to proceed or NO to abort.",
				"Warning !",MessageBoxButtons.YesNo,MessageBoxIcon.Warning);
			if (result  ==DialogResult.No) return;
		}
		}
		else
		{
		int startmonth=Int32.Parse(glSetup.businessYearEnd);
		int lastclosedmonth = glYearEndClose.date.Value.Month + 1;
		if (lastclosedmonth == 13) lastclosedmonth = 1;
		DateTime? currentbusinessyearstart =new DateTime(glYearEndClose.date.Value.Year-(lastclosedmonth == 1 ? 0 : 1),lastclosedmonth,1);
		DateTime? lastbusinessyearstart =new DateTime(currentbusinessyearstart.Value.Year-1,currentbusinessyearstart.Value.Month,1);
		DateTime? date=new DateTime(glYearEndClose.date.Value.Year-1,glYearEndClose.date.Value.Month , Math.Min(glYearEndClose.date.Value.Day, DateTime.DaysInMonth(glYearEndClose.date.Value.Year-1, glYearEndClose.date.Value.Month)));
		if (ledger.entryDate.Value < currentbusinessyearstart.Value)
		{
		DialogResult sresult =MessageBox.Show("The data entry is now going to change from the current business year("+lastbusinessyearstart.Value.ToShortDateString() +" to "+ date.Value.ToShortDateString() +" ) to the previous business year. \nPosting to a prior year is allowed, but it could have consequences on any prior year reports that have been previously run or distributed to outside parties.\nPosting to a prior year could also cause corruption in the year-to-date totals in Grants. \nWe therefore suggest that instead of changing this entry's date, you simply enter this data as a brand new GL entry. \n \nClick YES to proceed or NO to abort.",
			"Warning !",MessageBoxButtons.YesNo,MessageBoxIcon.Warning);
		if (sresult  ==DialogResult.No)
		{
		return;
		}

		}
		}
		}
		
		glc.updateLedger(ledger);
		
		List<LedgerDetailsTable> ledgerDetailsToUpdate = ledgerDetails.FindAll(l => l.id > 0);
		List<LedgerDetailsTable> ledgerDetailsToSave = ledgerDetails.FindAll(l => l.id == 0);
		if (ledgerDetailsToUpdate.Count > 0) glc.updateLedgerDetails(ledgerDetailsToUpdate);
		if (ledgerDetailsToSave.Count > 0) glc.saveLedgerDetails(ledgerDetailsToSave);
		}
		/// <summary>
		/// Returns day 1 of the start month in the date's year, or in the previous year when the
		/// date's month falls before the start month. With start month 4, a date in month 2 of year
		/// Y gives day 1 of month 4 in year Y-1, and a date in month 4 gives day 1 of month 4 in
		/// year Y.
		/// </summary>
		public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
		{
		if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
		throw new ArgumentException("Month must be 1..12", "startMonthOfFinancialYear");
		DateTime startOfFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);
		if (date.Month < startMonthOfFinancialYear)
		{
		startOfFinancialYear = startOfFinancialYear.AddYears(-1);
		}
		return startOfFinancialYear;
		}
		/// <summary>
		/// Always stamps changedDate and updates the header before the lines are even read, with no
		/// change check and no year-end prompt. Cleared flags are carried over as in the other
		/// update paths, and stored lines are never deleted here.
		/// </summary>
		private void saveUpdatedLedgerEntryForm1(){
		LedgerTable ledger = createLedgerEntry();
		ledger.changedDate = DateTime.Today;
		glc.updateLedger(ledger);
		List<LedgerDetailsTable> ledgerDetails = createLedgerDetailsEntry(ledger.id);
		List<LedgerDetailsTable> oldLedgdetails= glc.populateLedgerDetailsByIdLedger(ledger.id);
		foreach (LedgerDetailsTable ledgerDetailsClearedEntry in oldLedgdetails)
		{
		int index = ledgerDetails.FindIndex(l => l.amount == ledgerDetailsClearedEntry.amount && l.idAccount == ledgerDetailsClearedEntry.idAccount && l.postID == ledgerDetailsClearedEntry.postID && l.credit == ledgerDetailsClearedEntry.credit);
		if (index != -1)
		{
		ledgerDetails[index].cleared= ledgerDetailsClearedEntry.cleared;
		}
		}
		
		List<LedgerDetailsTable> ledgerDetailsToUpdate = ledgerDetails.FindAll(l => l.id > 0);
		List<LedgerDetailsTable> ledgerDetailsToSave = ledgerDetails.FindAll(l => l.id == 0);
		if (ledgerDetailsToUpdate.Count > 0) glc.updateLedgerDetails(ledgerDetailsToUpdate);
		if (ledgerDetailsToSave.Count > 0) glc.saveLedgerDetails(ledgerDetailsToSave);
		}
    }
}
