namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The names frmAddNewGLCheck.CheckPrinting.cs reads: the debit grid's columns, the messages of its
    /// checks, the parts of the printed amount and MICR line, and the captions of the lists it
    /// refreshes.
    /// </summary>
    public partial class frmAddNewGLCheck
    {
        const string debitDebit = "accountNumber";
        const string debitDescription = "accountName";
        const string debitAmount = "accountAmount";
        const string debitDepartment = "departmentCode";

        const string issueDateBeforeMessage = "The check date is before the date of the last check. Do you want to continue?";
        const string issueDateBeforeMessageCaption = "Check Date";
        const string debitEntriesExceeded = "A check holds at most 5 debit entries.";
        const string debitEntriesExceededCaption = "Debit Entries";
        const string differentTotal = "The debit entries do not add up to the check amount.";
        const string differentTotalCaption = "Check Amount";

        const string negativeSign = "(";
        const string negativeAmount = "-";
        const string dollarSign = "$";
        const string ameNumericWithTwoDigits = "#,##0.00";
        const string micrPrefix = "C";
        const string emptyString = " ";

        const string frmCaptionGLCheckWriting = "frmGLCheckWriting";
        const string frmCaptionGLEntries = "frmGLEntries";
    }
}
