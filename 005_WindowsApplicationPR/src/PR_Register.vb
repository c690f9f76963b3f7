' Builds its own controls in the constructor and places them at fixed pixel positions, so any
' layout change means editing the SetBounds figures. Print follows one straight path: the expiry
' check on the To date, the report builder filling a fresh PDF document, the save, then the launch
' of the saved file. The wait cursor is the only state carried across these steps.
Imports C1.C1Pdf

''' <summary>
''' The payroll register: for the dates chosen it writes the register of payroll checks
''' (Module_Report.PrintPayrollRegisterReport) to a PDF in the company folder and opens it.
''' </summary>
Friend Class PR_Register
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private ReadOnly dtpFrom As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Private ReadOnly dtpTo As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Private WithEvents ActPrint As New Button With {.Text = "Print"}
    Private WithEvents ActCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Payroll Register"
        Me.ClientSize = New Size(330, 130)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.CancelButton = ActCancel
        ' From defaults to 1 January of the current year and To to today, so printing straight
        ' away covers the year to date.
        dtpFrom.Value = New Date(Today.Year, 1, 1)
        dtpTo.Value = Today
        Dim lblFrom As New Label With {.Text = "From", .AutoSize = True}
        Dim lblTo As New Label With {.Text = "To", .AutoSize = True}
        lblFrom.Location = New Point(15, 20) : dtpFrom.SetBounds(90, 16, 120, 22)
        lblTo.Location = New Point(15, 52) : dtpTo.SetBounds(90, 48, 120, 22)
        ActPrint.SetBounds(140, 90, 80, 28) : ActCancel.SetBounds(230, 90, 80, 28)
        Me.Controls.AddRange(New Control() {lblFrom, dtpFrom, lblTo, dtpTo, ActPrint, ActCancel})
    End Sub

    Private Sub PR_Register_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        If CheckExpiryDate(dtpTo.Value.ToShortDateString) = False Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim pdf As New C1PdfDocument
            PrintPayrollRegisterReport(pdf, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
            ' No separator is added between the database path and the company ID, so the path must
            ' already end with one. Every print uses the same file name and replaces the file the
            ' last run wrote.
            Dim fName As String = g_strDatabasePath & g_strMyCompanyID & "\PayrollRegister.pdf"
            pdf.Save(fName)
            StartAndWaitProcess(fName)
        Catch ex As Exception
            MsgBox("Error Print Payroll Register: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
End Class
