' Names the 1099 screens and print routines use that no file of the part declared: the program's
' title, the box and copy names the screens compare with, the check marker, fonts and messages.

Partial Module Module_1099
    ' The main window's title, as its designer writes it.
    Friend Const AMEPROGRAMNAME As String = "AME 1099"
    ' Shown when a job is started before a company is open.
    Friend MsgText20 As String = "No company selected. Please select a company first."
    ' The 1096 opened from the Reports folder for a year with no 1096 screen.
    Friend g_1096PdfFilePath As String = "1096.pdf"
    Friend g_strErrorSaveInformation As String = "1099 Information was not added." & vbNewLine

    ' Marker stored in a FieldN for a ticked check box, and printed for it, as the other screens do.
    Friend Const g_chrJobTitle As String = "X"
    Friend Const g_Select As String = "X"
    Friend Const corrected_return As String = "X"
    Friend Const checked As String = "X"

    ' Amount format of the entry screens' boxes.
    Friend Const g_AmountFormat As String = "0.00"

    ' 1099-DIV box numbers as the box list holds them, upper-cased.
    Friend Const BOXTYPE_DIV_1A As String = "1A"
    Friend Const BOXTYPE_DIV_1B As String = "1B"
    Friend Const BOXTYPE_DIV_2A As String = "2A"
    Friend Const BOXTYPE_DIV_2B As String = "2B"
    Friend Const BOXTYPE_DIV_2E As String = "2E"
    Friend Const BOXTYPE_DIV_2F As String = "2F"
    Friend Const BOXTYPE_DIV_3 As String = "3"
    Friend Const BOXTYPE_DIV_4 As String = "4"
    Friend Const BOXTYPE_DIV_5 As String = "5"
    Friend Const BOXTYPE_DIV_6 As String = "6"
    Friend Const BOXTYPE_DIV_7 As String = "7"
    Friend Const BOXTYPE_DIV_9 As String = "9"
    Friend Const BOXTYPE_DIV_10 As String = "10"
    Friend Const BOXTYPE_DIV_12 As String = "12"

    ' Copies offered by the print screen (Form_Print1099) for the forms whose routines name them.
    Friend Const My1099Copy_File As String = "Payer Copy"
    Friend Const My1099Copy_Recipient As String = "For Recipient"
    Friend Const My1099Copy_Both As String = "Recipient, Federal Copy"
    Friend Const My1099Copy_B As String = "Recipient, Federal Copy"
    Friend Const My1099Copy_C As String = "For Recipient"
    Friend Const My1099Copy_D As String = "Payer Copy"
    Friend Const My1099Copy_1 As String = "Form 1099-R"
    Friend Const My1099Copy_2 As String = "Copy for Participant Copy"
    Friend Const g_Copy_C1 As String = "Form 1099-R"
    Friend Const g_Copy_C2 As String = "Copy for Participant Copy"

    ' Fonts of the print routines.
    Friend Const f_Arial As String = "Arial"
    Friend Const g_my_font_name As String = "Arial"
    Friend Const myFont As String = "Arial"

    Friend Function CDecimal(ByVal value As Object) As Decimal
        Return CDec(value)
    End Function
End Module

Module Lang
    Friend Const times_new_roman As String = "Times New Roman"
End Module

Partial Class Utility
    Public Const const_normal_fixed_font As String = "Courier New"
End Class

' Page and company of the record the 1099-R print routine is drawing.
Friend Class clsPageSetting
    Public RecID As Long
End Class

Friend Class clsCompany
    Public strCompanyId As String
End Class
