
' Fills the 1099 print screen with data. It first loads the checklist with the copy names for the
' year in g_Year, then queries the payroll 1099 records for that year and the chosen form type,
' adds employee names, and binds the rows to the grid. Any error is shown in a message box instead
' of being passed on.
Partial Class PR_1099_Print
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Public Sub RetrieveEntriesInfomation()
        'Retrieve Employee Information
        Try
            CheckedListBox1.Items.Clear()
            CheckedListBox1.BeginUpdate()

            ' Val gives 0 for a non-numeric year, which falls to the oldest list; for example 2026
            ' picks the _26 list, 2023 to 2025 the New list, and 2022 or earlier the original.
            If Val(g_Year) > 2025 Then
                For Each item In list1099CopyList_26
                    CheckedListBox1.Items.Add(item)
                Next
            ElseIf Val(g_Year) > 2022 Then
                For Each item In list1099CopyList_New
                    CheckedListBox1.Items.Add(item)
                Next
            Else
                For Each item In list1099CopyList
                    CheckedListBox1.Items.Add(item)
                Next
            End If
            CheckedListBox1.EndUpdate()

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because the rows are only read for display, never saved back.
            db.ObjectTrackingEnabled = False
            ' The inner join drops any 1099 row whose VendorID has no matching employee, and
            ' SelectForm starts True so every row begins ticked. A combo box with nothing selected
            ' throws here and ends in the message box.
            Dim dblist = (From p In db.Main_1099 Join m In db.PR_EmployeeInfo On p.VendorID Equals m.Id Where p.Payroll AndAlso p.Year.Equals(g_Year) _
                          AndAlso p.Type1099 = cmb1099Form.SelectedItem.ToString Select New With {.Id = p.Id, .SelectForm = True, .EmployeeCode = m.EmpID, .VendorName = m.FName + " " + m.LName, .Type1099 = p.Type1099, .TotalAmount = p.TotalAmount, .VendorID = p.VendorID}).ToList
            C1FlexGrid1.DataSource = dblist

            ' Column indexes follow the field order in the Select above, so reordering fields
            ' shifts each caption. The print and double-click code read the Id from column 1 and
            ' the tick from column 2.
            C1FlexGrid1.Cols(1).Caption = "Id"
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.Cols(2).Caption = "Select"
            C1FlexGrid1.Cols(3).Caption = "Employee Code"
            C1FlexGrid1.Cols(4).Caption = "Vendor Name"
            C1FlexGrid1.Cols(5).Caption = "1099 Type"
            C1FlexGrid1.Cols(6).Caption = "Total Amount"
            C1FlexGrid1.Cols(7).Caption = "Vendor ID"
            With C1FlexGrid1.Cols(6)
                .DataType = GetType(Decimal)
                ' N3 shows three decimals, so 1234.5 appears as 1,234.500.
                .Format = "N3"
            End With
            ' Sizing runs after the captions are set so that column widths fit the new headers.
            C1FlexGrid1.AutoSizeCols()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


End Class
