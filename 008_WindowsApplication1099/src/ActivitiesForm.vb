' Shows either the 1099 vendors or the current year's 1099 entries in one C1FlexGrid, depending on
' m_MyForm, which must be set before the form loads. Load sets up the grid and calls UpdateScreen,
' which reloads the rows through a LINQ to SQL query and then enables or disables the action
' buttons by whether any data rows exist. The Add, Open/Update, Delete, Print and double-click
' handlers all branch on the same mode. Their helpers pass record keys and flags to dialogs
' through globals such as g_blnAddNewInformation, g_MyVendorID, g_My1099EntriesID and
' g_ReportIndex, then refresh the grid.
Imports System.Data.Linq
Imports C1.Win.C1FlexGrid

Class ActivitiesForm

    ''' <summary>
    ''' Mode selector read by every dispatching handler; only _Vendors and _Entries have any branch,
    ''' so another value loads nothing and makes the buttons do nothing.
    ''' </summary>
    Public m_MyForm As AME_Form

    ''' <summary>
    ''' Reloads the grid for the current mode first, so the row count checked below reflects the
    ''' fresh data.
    ''' </summary>
    Private Sub UpdateScreen()

        Select Case m_MyForm
            Case AME_Form._Vendors
                RetrieveVendorsInfomation()

            Case AME_Form._Entries
                RetrieveEntriesInfomation()

        End Select

        ' Rows.Fixed counts the header rows, so a larger count means at least one data row is
        ' shown.
        If C1FlexGrid.Rows.Count > C1FlexGrid.Rows.Fixed Then

            ' In vendor mode only Delete is switched off; Open, Update and Print keep whatever
            ' state they already had.
            If m_MyForm = AME_Form._Vendors Then
                ActDelete.Enabled = False
            Else
                ActOpen.Enabled = True
                ActDelete.Enabled = True
                ActUpdate.Enabled = True
                ActPrint.Enabled = True
            End If

        Else

            ActOpen.Enabled = False
            ActDelete.Enabled = False
            ActUpdate.Enabled = False
            ActPrint.Enabled = False

        End If
    End Sub

    Private Sub RetrieveEntriesInfomation()

        Try

            ' Each load opens its own context; tracking is off because these rows are only read
            ' for display.
            Dim MyDB As New MyDatabaseContext(g_strConnectionString)
            MyDB.ObjectTrackingEnabled = False

            Dim _1099 As Table(Of Main_1099) = MyDB.Main_1099
            Dim Vendors As Table(Of Main_Vendors) = MyDB.Main_Vendors

            ' The inner join on LV1.VendorID = LV2.Id drops entries with no matching vendor; rows
            ' are limited to g_strYear and ordered by Type1099.
            Dim LocalQuery = From LV1 In _1099 Join LV2 In Vendors On LV1.VendorID Equals LV2.Id Where LV1.Year.Equals(g_strYear) Order By LV1.Type1099

            ' The payroll flag is turned into 1 or 0 and only 0 rows are kept, so payroll entries
            ' never reach the grid; ToList runs the query before binding.
            Dim CurData = (From Row In LocalQuery Select Id = Row.LV1.Id, Row.LV2.VendorID, Row.LV2.VendorName, Payroll = If(CBool(Row.LV1.Payroll & ""), 1, 0), Row.LV1.Type1099, Row.LV1.BoxNumber, Row.LV1.FederalAmount, Row.LV1.VendorBoxAmount, idVendor = Row.LV2.Id Where Payroll = 0).ToList

            C1FlexGrid.DataSource = CurData

            ' Column 0 is the fixed row-header column, so bound fields start at 1 in Select order:
            ' Id is 1, Type1099 is 5, idVendor is 9. UpdateEntry and DeleteEntry read these
            ' positions, so reordering the Select shifts them.
            C1FlexGrid.Cols(1).Caption = "Id"
            C1FlexGrid.Cols(1).Visible = False
            C1FlexGrid.Cols(2).Caption = "Vendor ID"
            C1FlexGrid.Cols(3).Caption = "Vendor Name"
            C1FlexGrid.Cols(4).Caption = "Payroll"
            C1FlexGrid.Cols(4).Visible = False
            C1FlexGrid.Cols(5).Caption = "Type / Form"
            C1FlexGrid.Cols(6).Caption = "Box"
            C1FlexGrid.Cols(7).Caption = "Amount"
            C1FlexGrid.Cols(8).Caption = "Vendor Box Amount"
            C1FlexGrid.Cols(9).Caption = "Id Vendor"
            C1FlexGrid.Cols(9).Visible = False

            ' Column 8 is VendorBoxAmount; typed as Decimal with format "c2", so 1234.5 shows as a
            ' currency value with two decimals, such as $1,234.50 under an en-US culture.
            Dim Col As C1.Win.C1FlexGrid.Column = C1FlexGrid.Cols(8)
            Col.DataType = GetType(Decimal)
            Col.Format = "c2"

            ' Set draw mode (.Ownerdraw)
            C1FlexGrid.DrawMode = DrawModeEnum.OwnerDraw

            ' auto-size columns
            C1FlexGrid.AutoSizeCols()


        Catch ex As Exception
            MsgBox("There was an error with the information, Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub RetrieveVendorsInfomation()

        Try

            Dim MyDB As New MyDatabaseContext(g_strConnectionString)
            MyDB.ObjectTrackingEnabled = False

            Dim Vendors As Table(Of Main_Vendors) = MyDB.Main_Vendors

            ' Lists only vendors whose Type1099 differs from vbEmpty, sorted by name.
            Dim LocalQuery = From LV1 In Vendors Where (Not (LV1.Type1099 = vbEmpty)) Order By LV1.VendorName

            Dim CurData = From Row In LocalQuery Select Row.Id, Row.VendorID, Row.VendorName

            ' Columns 1–3 map to Id, VendorID and VendorName; DeleteVendor and UpdateVendor read
            ' the Id from column 1.
            C1FlexGrid.DataSource = CurData

            C1FlexGrid.Cols(1).Caption = "Id"
            C1FlexGrid.Cols(1).Visible = False
            C1FlexGrid.Cols(2).Caption = "Vendor ID"
            C1FlexGrid.Cols(3).Caption = "Vendor Name"

            ' Set draw mode (.Ownerdraw)
            C1FlexGrid.DrawMode = DrawModeEnum.OwnerDraw

            ' auto-size columns
            C1FlexGrid.AutoSizeCols()

        Catch ex As Exception
            MsgBox("There was an error with the information, Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub ActClose_Click(sender As System.Object, e As System.EventArgs) Handles ActClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' g_ReportIndex tells the print dialog which report to build: 1 for vendors, 2 for entries,
    ''' which also receives the grid and the year as parameters.
    ''' </summary>
    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click

        Select Case m_MyForm
            Case AME_Form._Vendors
                Dim ReportPrintDialog = New Module1099_ReportC1PrintDocument

                g_ReportIndex = 1

                If ReportPrintDialog.ShowDialog() = DialogResult.OK Then

                End If
                ReportPrintDialog.Dispose()

            Case AME_Form._Entries
                Dim ReportPrintDialog = New Module1099_ReportC1PrintDocument

                ReportPrintDialog.fgTemp1 = C1FlexGrid

                g_ReportParameters = CStr(g_strYear)

                g_ReportIndex = 2

                If ReportPrintDialog.ShowDialog() = DialogResult.OK Then

                End If
                ReportPrintDialog.Dispose()

        End Select

    End Sub

    Private Sub ActAdd_Click(sender As Object, e As EventArgs) Handles ActAdd.Click

        Select Case m_MyForm
            Case AME_Form._Vendors
                AddNewVendor()

            Case AME_Form._Entries
                AddNewEntry()

        End Select

    End Sub

    Private Sub AddNewVendor()

        Try

            ' True tells the vendor dialog to create a record rather than edit one; the list
            ' reloads only when the dialog returns OK.
            g_blnAddNewInformation = True

            Dim AddVendor_Form As Form_VendorInfo = New Form_VendorInfo

            If AddVendor_Form.ShowDialog() = DialogResult.OK Then

                RetrieveVendorsInfomation()

            End If
            AddVendor_Form.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub AddNewEntry()

        Try

            g_blnAddNewInformation = True

            Dim AddNewEntry_Form As AddNewForm1099 = New AddNewForm1099

            If AddNewEntry_Form.ShowDialog() = DialogResult.OK Then

                ' Calls UpdateScreen rather than only reloading, so the buttons become enabled
                ' once the first entry exists.
                UpdateScreen()
            End If
            AddNewEntry_Form.Dispose()

        Catch ex As Exception
            MsgBox("There was an error with the information, Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub ActDelete_Click(sender As Object, e As EventArgs) Handles ActDelete.Click

        ' Deletion needs two Yes answers in a row; only entries mode has a delete branch.
        Dim ErrForm As ErrorForm = New ErrorForm()

        ErrForm.g_blnFlagYes = True
        ErrForm.g_strTextMSG = "Are you sure you want to delete this information from the database?" & vbCrLf & "Instead of deleting going back instead!"

        If ErrForm.ShowDialog() = DialogResult.Yes Then

            Dim ErrForm2 As ErrorForm = New ErrorForm()

            ErrForm2.g_strTextMSG = "All information related to this data base will also be deleted." & vbCrLf & vbCrLf & "Do you want to continue with this process?"
            ErrForm2.g_blnFlagYes = True

            If ErrForm2.ShowDialog() = DialogResult.Yes Then

                Select Case m_MyForm

                    Case AME_Form._Entries
                        DeleteEntry()

                End Select

            End If
            ErrForm2.Dispose()
        End If
        ErrForm.Dispose()

    End Sub

    Private Sub DeleteVendor()

        Try

            Dim MyDB As New MyDatabaseContext(g_strConnectionString)
            ' Looks up the vendor by the Id in column 1 of the current row; Single throws when no
            ' row or more than one row matches, ending the method before the delete.
            Dim LocalQuery = (From Row In MyDB.Main_Vendors Where Row.Id.Equals(CType(C1FlexGrid.GetDataDisplay(C1FlexGrid.Row, 1).ToString, Long))).Single()

            MyDB.Main_Vendors.DeleteOnSubmit(LocalQuery)
            MyDB.SubmitChanges()

            RetrieveVendorsInfomation()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DeleteEntry()

        Dim LocalQuery As Main_1099
        Dim MyDB As MyDatabaseContext

        Try

            MyDB = New MyDatabaseContext(g_strConnectionString)
            ' Same lookup for an entry; a missing row makes Single throw, and the catch reports
            ' the message.
            LocalQuery = (From Row In MyDB.Main_1099 Where Row.Id.Equals(CLng(C1FlexGrid.GetDataDisplay(C1FlexGrid.Row, 1).ToString))).Single()
            MyDB.Main_1099.DeleteOnSubmit(LocalQuery)
            MyDB.SubmitChanges()

            UpdateScreen()

        Catch ex As Exception
            MsgBox("There was an error with the information, Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub

    Private Sub C1FlexGrid_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid.OwnerDrawCell
        ' Runs because the loaders set DrawMode to OwnerDraw; it writes 1-based row numbers into
        ' the last fixed column, so with one header row grid row 1 shows "1" and row 5 shows "5".
        If (e.Row >= C1FlexGrid.Rows.Fixed And e.Col = C1FlexGrid.Cols.Fixed - 1) Then
            Dim row As Integer = e.Row - C1FlexGrid.Rows.Fixed + 1
            e.Text = row.ToString
        End If
    End Sub

    ''' <summary>
    ''' Open and Update share this handler, and double-click below does the same dispatch.
    ''' </summary>
    Private Sub ActUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ActUpdate.Click, ActOpen.Click

        Select Case m_MyForm
            Case AME_Form._Vendors
                UpdateVendor()

            Case AME_Form._Entries
                UpdateEntry()

        End Select

    End Sub

    Private Sub C1FlexGrid_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles C1FlexGrid.MouseDoubleClick

        Select Case m_MyForm
            Case AME_Form._Vendors
                UpdateVendor()

            Case AME_Form._Entries
                UpdateEntry()

        End Select

    End Sub

    Private Sub UpdateVendor()

        Try

            ' The dialog finds the vendor through g_MyVendorID; it is cleared afterwards so a
            ' later add does not pick up this key.
            g_MyVendorID = C1FlexGrid.GetDataDisplay(C1FlexGrid.Row, 1).ToString
            g_blnAddNewInformation = False

            Dim AddVendor_Form As Form_VendorInfo = New Form_VendorInfo

            If AddVendor_Form.ShowDialog() = DialogResult.OK Then

                RetrieveVendorsInfomation()

            End If
            AddVendor_Form.Dispose()

            g_MyVendorID = Nothing

        Catch ex As Exception

        End Try

    End Sub

    Private Sub UpdateEntry()

        ' Stops when the cursor sits on a header row, for example when the grid has no data rows.
        If C1FlexGrid.Row < C1FlexGrid.Rows.Fixed Then Exit Sub

        g_blnAddNewInformation = False
        ' Passes the entry Id (column 1), its Type / Form (column 5) and the vendor's key (column
        ' 9) to the entry screen through globals.
        g_My1099EntriesID = C1FlexGrid.GetDataDisplay(C1FlexGrid.Row, 1).ToString
        g_My1099Form = C1FlexGrid.GetDataDisplay(C1FlexGrid.Row, 5).ToString
        g_MyVendorID = C1FlexGrid.GetDataDisplay(C1FlexGrid.Row, 9).ToString

        ' A False result means the record could not be opened; on success the Id is cleared and
        ' the grid and buttons are refreshed.
        If OpenScreeForm() = False Then
            AMEMessageBoxShow(6, "Record not found, go back to Entries!")
        Else
            g_My1099EntriesID = Nothing
            UpdateScreen()
        End If

    End Sub

    Private Sub ActivitiesForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' Sizes the row-number column to the header row's height, making the header cell square.
        C1FlexGrid.Cols(0).Width = C1FlexGrid.Rows(0).HeightDisplay
        C1FlexGrid.SelectionMode = SelectionModeEnum.ListBox
        C1FlexGrid.ShowCursor = True
        ' Ties adding rows in the grid to the delete setting, so both are on or both are off.
        C1FlexGrid.AllowAddNew = C1FlexGrid.AllowDelete
        UpdateScreen()
        C1FlexGrid.AutoSizeCols()
    End Sub

End Class
