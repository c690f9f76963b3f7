' Fills a quarterly report form when it loads and lets the user close it. On load, the form
' applies the program-wide visual style and calls RetrieveInfomation. That method derives the
' quarter's first and last day from g_Year and g_Quarter, then copies dates, the state ID and
' company details into text boxes, several of them twice. It marks the one quarter box that
' matches, then passes the same date range to AddEmployeeSUIInfo.
Imports System.Drawing.Printing
Partial Friend Class IN_UC_5A
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox

    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The style is set before any box is filled, so the retrieved data is shown under the
    ''' program's current look.
    ''' </summary>
    Private Sub IN_UC_5A_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim dtFrom As Date, dtTo As Date

        Dim hsCompanyInfo As Hashtable = New Hashtable
        Dim intYear As String = CStr(g_Year)
        ' g_Quarter must be 1 to 4. Any other value gives a month outside 1..12, and the Date
        ' constructor throws before any box is filled.
        dtFrom = New Date(CInt(Val(intYear)), 3 * g_Quarter - 2, 1)
        ' Moves to the first of the quarter's last month, adds one month and steps back a day. For
        ' quarter 2: June 1, then July 1, then June 30. For quarter 4 the step crosses into
        ' January, so the result is December 31.
        dtTo = New Date(dtFrom.Year, dtFrom.Month + 2, 1).AddMonths(1).AddDays(-1)

        TextBox1.Text = dtFrom.ToShortDateString & MsgText(1192392) & dtTo.ToShortDateString
        TextBox29.Text = dtTo.ToShortDateString
        ' The same ID is shown in TextBox2 and TextBox27, so both places read one lookup.
        TextBox2.Text = GetStateID(strState, PR_StateIDType._SUIID)
        TextBox27.Text = TextBox2.Text
        ' The table is filled in place and read by integer keys 0 to 7, skipping 4. A missing key
        ' yields Nothing, which CStr turns into an empty string.
        RetrieveCompanyInfomation(hsCompanyInfo)
        TextBox3.Text = CStr(hsCompanyInfo.Item(0))
        TextBox28.Text = CStr(hsCompanyInfo.Item(0))
        TextBox4.Text = CStr(hsCompanyInfo.Item(1))
        TextBox25.Text = CStr(hsCompanyInfo.Item(1))
        TextBox26.Text = CStr(hsCompanyInfo.Item(2))
        TextBox5.Text = CStr(hsCompanyInfo.Item(3))
        TextBox6.Text = CStr(hsCompanyInfo.Item(5))
        TextBox7.Text = CStr(hsCompanyInfo.Item(6))
        TextBox8.Text = CStr(hsCompanyInfo.Item(7))

        ' Only one of TextBox18 to TextBox21 gets text, and the other three keep their designer
        ' values.
        Select Case g_Quarter - 1
            Case 0
                TextBox18.Text = MsgText(1192402)
            Case 1
                TextBox19.Text = MsgText(1192408)
            Case 2
                TextBox20.Text = MsgText(1192414)
            Case 3
                TextBox21.Text = MsgText(1192420)
        End Select
        TextBox9.Text = MsgText(1192426)
        TextBox11.Text = intYear

        ' The employee data gets the exact from and to dates shown in TextBox1, so the header and
        ' the rows cover one period.
        Call AddEmployeeSUIInfo(dtFrom, dtTo)

    End Sub

End Class
