' Builds a PDF of 1099-family and 1098 tax forms for the current company and year and opens it
' from a temporary file. Choosing a form in cmb1099Form or toggling CheckBox1 rebuilds two things:
' the list of copy types in CheckedListBox1 and the grid of Main_1099 rows joined to vendor names.
' ActPrint_Click then draws one page per checked copy by sending the same PdfDocument, offsets,
' company hashtable and grid to a form- and year-specific print routine. The company hashtable is
' filled once on load, and the x and y offsets are reset to zero before each copy is printed.
Imports System.IO
Friend Class Form_Print1099
    ''' <summary>
    ''' Not read by any method shown here.
    ''' </summary>
    Private fontYear As New System.Drawing.Font("Arial", 22)
    ''' <summary>
    ''' Filled once in Print_1099_Load and passed unchanged to every print routine.
    ''' </summary>
    Private ht_company As New Hashtable
    ''' <summary>
    ''' Page offsets handed to the print routines. ActPrint_Click zeroes them for each copy, and
    ''' they are changed only through CheckAdjustSettings.
    ''' </summary>
    Private x As Integer = 0
    Private y As Integer = 0
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The copy-type label sets offered in CheckedListBox1. Which set appears depends on the form
    ''' and year in RetrieveEntriesInfomation. The labels must match the literal strings tested in
    ''' ActPrint_Click character for character, or the special handling for those copies stops
    ''' without any error.
    ''' </summary>
    Private list1099CopyList1 = New List(Of String) From {"Payer Copy", "Recipient, Federal Copy", "For Recipient"}
    Private list1099CopyList2 = New List(Of String) From {"Payer Copy Corrected", "Recipient, Federal Copy Corrected", "Subsitute Copy Corrected", "For Recipient Corrected", "For Recipient State Copy Corrected"}
    Private list1099CopyList3 = New List(Of String) From {"Payer Copy", "Recipient, Federal Copy", "Subsitute Copy", "For Recipient", "Copy For Recipient Filed With Employer's State Tax Return", "Copy For State Taxing Authority"}
    Private list1099CopyList4 = New List(Of String) From {"Payer Copy", "Recipient, Federal Copy", "For Recipient", "For State Copy (optional)"}
    Dim list1099CopyList5 = New List(Of String) From {"Form 1099-R", "Copy for Participant Copy"}
    Private list1099CopyList6 = New List(Of String) From {"Payer Copy", "Recipient, Federal Copy", "Reserved for Future Use", "For Recipient Filed With State, City, or Local, Tax Department", "Copy for State, City, or Local, Tax Department"}
    Private list1099CopyList7 = New List(Of String) From {"Payer Copy Corrected", "Recipient, Federal Copy Corrected", "Subsitute Copy Corrected", "For Recipient Corrected", "For Recipient State Copy Corrected"}

    ''' <summary>
    ''' Row 0 of the grid is the header, because Get1099Infomation resets Rows.Count to 1, so
    ''' nothing is printed unless at least one data row was loaded.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        If C1FlexGrid1.Rows.Count > 1 Then
            ' The PDF is written into the company's own folder under the database path under a
            ' fixed name, so each print overwrites the previous temporary file.
            Dim strFolderPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
            Dim filename As String = strFolderPath & "1099Temp.pdf"

            Try
                Call C1PdfDocument1.Clear()

                ' Column 5 holds the vendor name, so filtering can be done on name values.
                C1FlexGrid1.Cols(5).AllowFiltering = C1.Win.C1FlexGrid.AllowFiltering.ByValue

                ' The first copy draws on the page that already exists after Clear, and each later
                ' copy starts a new page first. Three checked copies give two NewPage calls and
                ' three pages. If no copy is checked, an empty document is saved.
                Dim isCheckEmptyPage As Boolean = True
                For i As Integer = 0 To CheckedListBox1.CheckedItems.Count - 1
                    If isCheckEmptyPage = False Then
                        C1PdfDocument1.NewPage()
                    End If

                    ' Resetting here keeps an adjustment made for one copy from carrying into the
                    ' next copy.
                    x = 0
                    y = 0
                    g_My1099Copy = CheckedListBox1.CheckedItems(i).ToString
                    ' Only the exact label "Subsitute Copy Corrected" triggers an offset
                    ' adjustment. That label appears only in list1099CopyList2 and
                    ' list1099CopyList7, so plain "Subsitute Copy" from list1099CopyList3 is never
                    ' adjusted.
                    If g_My1099Copy = "Subsitute Copy Corrected" Then CheckAdjustSettings()

                    ' Most forms switch to their _26 routine for years above 2025. 1099-Q switches
                    ' at 2021 instead, so 2022 already uses PrintForm_1099_Q_25.
                    Select Case cmb1099Form.SelectedItem.ToString
                        Case "1098"
                            Call PrintForm_1098(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1098-E"
                            If g_strYear > 2025 Then
                                Call PrintForm_1098_E_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1098_E(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If
                        Case "1098-T"
                            If g_strYear > 2025 Then
                                Call PrintForm_1098_T_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1098_T(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If
                        Case "1099-A"
                            Call PrintForm_1099_A(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1099-B"
                            If g_strYear > 2025 Then
                                Call PrintForm_1099_B_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1099_B(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If
                        Case "1099-C"
                            Call PrintForm_1099_C(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1099-OID"
                            Call PrintForm_1099_OID(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1099-DIV"
                            Call PrintForm_1099_DIV(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1099-INT"
                            Call PrintForm_1099_INT(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1099-PATR"
                            Call PrintForm_1099_PATR(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1099-K"
                            If g_strYear > 2025 Then
                                Call PrintForm_1099_K_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1099_K(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If
                        Case "1099-R"
                            If g_strYear > 2025 Then
                                Call PrintForm_1099_R_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1099_R(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If
                        Case "1099-S"
                            If g_strYear > 2025 Then
                                Call PrintForm_1099_S_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1099_S(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If
                        Case "1099-SA"
                            Call PrintForm_1099_SA(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                        Case "1099-Q"
                            If g_strYear > 2021 Then
                                Call PrintForm_1099_Q_25(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1099_Q(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If
                        Case "1099-MISC"
                            ' For 1099-MISC, the "Recipient, Federal Copy" label picks a separate
                            ' routine in years above 2024. For example, 2025 with that label runs
                            ' PrintForm_1099_MISC_B_2 and 2023 runs PrintForm_1099_MISC_22 for
                            ' every copy.
                            If g_strYear > 2025 Then
                                If g_My1099Copy = "Recipient, Federal Copy" Then
                                    Call PrintForm_1099_MISC_B_2_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                                Else
                                    Call PrintForm_1099_MISC_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                                End If
                            ElseIf g_strYear > 2024 Then
                                If g_My1099Copy = "Recipient, Federal Copy" Then
                                    Call PrintForm_1099_MISC_B_2(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                                Else
                                    Call PrintForm_1099_MISC_22(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                                End If
                            ElseIf g_strYear > 2021 Then
                                Call PrintForm_1099_MISC_22(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            Else
                                Call PrintForm_1099_MISC_20(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            End If

                        Case "1099-NEC"
                            ' For 1099-NEC in years 2021 to 2025, the federal copy uses the 3up
                            ' routine. For years up to 2020 no branch matches, so the page for
                            ' that copy is left as it is.
                            If g_strYear > 2025 Then
                                Call PrintForm_1099_NEC_26(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                            ElseIf g_strYear > 2020 Then
                                If g_My1099Copy = "Recipient, Federal Copy" Then
                                    Call PrintForm_1099_NEC_3up(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                                Else
                                    Call PrintForm_1099_NEC_21(C1PdfDocument1, x, y, ht_company, C1FlexGrid1)
                                End If
                            End If
                    End Select

                    ' Set after the first pass so every later copy gets its own page.
                    isCheckEmptyPage = False
                Next

                C1PdfDocument1.Save(filename)

                ' The file is deleted in Finally once this call returns, so viewing it must
                ' finish, or the file must be opened, before control comes back.
                StartAndWaitProcess(filename)

            Catch ex As Exception
                MsgBox("Failed... because " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
            Finally
                ' Runs after success or failure, so the temporary file is removed even when saving
                ' or printing throws.
                If System.IO.File.Exists(filename) Then
                    My.Computer.FileSystem.DeleteFile(filename)
                End If
                C1PdfDocument1.Clear()
                ' Every non-Nothing entry is disposed and the list is emptied, so the next print
                ' starts with no leftover resources.
                For Each d As IDisposable In m_PrintResources
                    If d IsNot Nothing Then d.Dispose()
                Next
                m_PrintResources.Clear()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Passes the selected form name and the current offsets, which ActPrint_Click has just reset
    ''' to zero.
    ''' </summary>
    Private Sub CheckAdjustSettings()
        GetAdjustFormInformation(cmb1099Form.SelectedItem.ToString, x, y)
    End Sub

    Private Sub Print_1099_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Me.C1FlexGrid1.ShowCursor = True

        ' Setting SelectedIndex to 0 raises SelectedIndexChanged. That fills the copy list and the
        ' grid before the company data is loaded; the company data is not needed until printing.
        Get1099FormList(cmb1099Form)
        cmb1099Form.SelectedIndex = 0

        RetrieveCompanyInfomation(ht_company)
    End Sub

    ''' <summary>
    ''' Rebuilds the copy choices and then reloads the grid. Any copies the user had checked are
    ''' lost each time this runs.
    ''' </summary>
    Private Sub RetrieveEntriesInfomation()
        CheckedListBox1.Items.Clear()

        CheckedListBox1.BeginUpdate()

        ' Hidden by default and shown again only for 1095-C and 1099-MISC.
        CheckBox1.Visible = False

        ' Picks a copy-label set by form and year. For example, 1099-K in 2024 gets
        ' list1099CopyList2 and in 2023 gets list1099CopyList3, while 1099-NEC in 2023 gets the
        ' four-entry list1099CopyList4. Any form not named falls to list1099CopyList1.
        Select Case cmb1099Form.SelectedItem.ToString
            Case "1095-C"
                If g_strYear > 2025 Then
                    For Each item In list1099CopyList4
                        CheckedListBox1.Items.Add(item)
                    Next
                ElseIf g_strYear > 2024 Then
                    For Each item In list1099CopyList7
                        CheckedListBox1.Items.Add(item)
                    Next
                Else
                    For Each item In list1099CopyList2
                        CheckedListBox1.Items.Add(item)
                    Next
                End If
                CheckBox1.Visible = True
            Case "1099-MISC"
                If g_strYear > 2025 Then
                    For Each item In list1099CopyList4
                        CheckedListBox1.Items.Add(item)
                    Next
                ElseIf g_strYear > 2023 Then
                    For Each item In list1099CopyList6
                        CheckedListBox1.Items.Add(item)
                    Next
                Else
                    For Each item In list1099CopyList2
                        CheckedListBox1.Items.Add(item)
                    Next
                End If
                CheckBox1.Visible = True
            Case "1099-NEC"
                If g_strYear > 2022 Then
                    For Each item In list1099CopyList4
                        CheckedListBox1.Items.Add(item)
                    Next
                Else
                    For Each item In list1099CopyList2
                        CheckedListBox1.Items.Add(item)
                    Next
                End If
            Case "1099-INT", "1099-DIV", "1099-OID", "1099-B"
                If g_strYear > 2023 Then
                    For Each item In list1099CopyList4
                        CheckedListBox1.Items.Add(item)
                    Next
                Else
                    For Each item In list1099CopyList2
                        CheckedListBox1.Items.Add(item)
                    Next
                End If
            Case "1099-K"
                If g_strYear > 2023 Then
                    For Each item In list1099CopyList2
                        CheckedListBox1.Items.Add(item)
                    Next
                Else
                    For Each item In list1099CopyList3
                        CheckedListBox1.Items.Add(item)
                    Next
                End If
            Case "1099-R", "1099-C"
                If g_strYear > 2023 Then
                    For Each item In list1099CopyList5
                        CheckedListBox1.Items.Add(item)
                    Next
                Else
                    For Each item In list1099CopyList1
                        CheckedListBox1.Items.Add(item)
                    Next
                End If
            Case "1098", "1098-E", "1098-T", "1099-S", "1099-A", "1099-PATR", "1099-SA"
                If g_strYear > 2024 Then
                    For Each item In list1099CopyList5
                        CheckedListBox1.Items.Add(item)
                    Next
                Else
                    For Each item In list1099CopyList1
                        CheckedListBox1.Items.Add(item)
                    Next
                End If
            Case Else
                For Each item In list1099CopyList1
                    CheckedListBox1.Items.Add(item)
                Next
        End Select

        CheckedListBox1.EndUpdate()

        ' Called after EndUpdate, so the grid always matches the form whose copy list was just
        ' built.
        Call Get1099Infomation(Me.C1FlexGrid1, cmb1099Form.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' Fills fg1 with one row per non-payroll Main_1099 record for the current year and the given
    ''' form type. Column 1 holds the record Id, 2 a select flag that is always True, 3 the payroll
    ''' flag, 4 and 5 the vendor code and name, 6 the form type, and 7 the box amount.
    ''' </summary>
    Friend Sub Get1099Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, strSelectedItem As String)
        Dim type1099 As String = strSelectedItem
        Dim r As Integer = 0

        ' Clearing content and setting Rows.Count to 1 keeps only the header row, which
        ' ActPrint_Click counts on.
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        fg1.Rows.Count = 1

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' The query only reads data, so LINQ to SQL change tracking is turned off.
            db.ObjectTrackingEnabled = False

            ' Every vendor is loaded into memory once, so each grid row can be matched without
            ' another database query.
            Dim allVendors = (From p In db.Main_Vendors Select p).ToList


            Dim AlllRLists As New List(Of Main_Vendors)


            Dim query = From p In db.Main_1099
                         Where p.Year.Equals(g_strYear) And p.Type1099 = type1099
                         Select p.Id, SelectForm = True, FormType1099 = p.Type1099, p.VendorBoxAmount, p.TotalAmount, p.VendorID, p.Payroll

            If query IsNot Nothing Then
                ' The query runs against the database here, when it is first enumerated.
                For Each item In query
                    Dim noCheck As Boolean = True
                    ' For 1099-INT and 1099-PATR with CheckBox1 unchecked, only amounts strictly
                    ' above 600 are kept. For example, 600.00 is dropped and 600.01 is listed.
                    ' With the box checked, or for any other form, every row passes this test.
                    If type1099 = "1099-INT" Or type1099 = "1099-PATR" Then
                        If CheckBox1.Checked = False Then
                            Dim intCriteria As Decimal = 600
                            If item.VendorBoxAmount > intCriteria Then
                                noCheck = True
                            Else
                                noCheck = False
                            End If
                        End If
                    End If

                    If noCheck = True Then
                        ' Payroll records never get a grid row, whatever the amount test decided.
                        If item.Payroll = True Then
                            'DO NOTHING
                        Else
                            fg1.Rows.Add()

                            r = fg1.Rows.Count - 1
                            fg1(r, 1) = item.Id
                            fg1(r, 2) = item.SelectForm
                            fg1(r, 3) = item.Payroll

                            Dim VendorID As String = item.VendorID
                            ' Matches on the vendor table's Id, not its VendorID field. If there
                            ' is no match or more than one, columns 4 and 5 stay empty for that
                            ' row.
                            Dim VendorInfo = allVendors.Where(Function(e) e.Id = VendorID).ToList

                            If VendorInfo.Count = 1 Then
                                fg1(r, 4) = VendorInfo(0).VendorID
                                fg1(r, 5) = VendorInfo(0).VendorName
                            End If

                            fg1(r, 6) = item.FormType1099
                            fg1(r, 7) = item.VendorBoxAmount
                        End If
                    End If
                Next
            End If

            ' This sizes the form's own grid even when a different grid is passed in as fg1.
            Call C1FlexGrid1.AutoSizeCols()

        Catch ex As Exception
            MsgBox("Failed... because " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves to the next control only when the dropdown is closed, so Enter still confirms a
    ''' choice in an open list.
    ''' </summary>
    Private Sub cmb1099Form_KeyDown(sender As Object, e As KeyEventArgs) Handles cmb1099Form.KeyDown
        If cmb1099Form.DroppedDown = False Then
            If e.KeyCode = Keys.Enter Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If
    End Sub


    Private Sub Print_1099_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' cmb1099Form is skipped because its own KeyDown handler already moves focus; sending Tab
        ' as well would move focus twice.
        If e.KeyCode = Keys.Enter AndAlso Not cmb1099Form.Focused Then
            SendKeys.Send("{TAB}") ' Const (for use as tab)
        End If
    End Sub

    ''' <summary>
    ''' Only column 2, the select flag, can be edited. Edits in every other column are cancelled.
    ''' </summary>
    Private Sub C1FlexGrid_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        Select Case e.Col
            Case 2
            Case Else
                e.Cancel = True
        End Select
    End Sub

    Private Sub cmb1099Form_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb1099Form.SelectedIndexChanged
        Call RetrieveEntriesInfomation()
    End Sub

    ''' <summary>
    ''' Rebuilding reloads the grid, which applies or removes the 600 filter in Get1099Infomation.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Call RetrieveEntriesInfomation()
    End Sub
End Class
