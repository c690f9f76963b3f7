' The form reads a legacy company's data files from a folder the user picks and shows them on
' three tabs: company details, a grid of GL vendors and a grid of payroll employees. It then
' copies chosen grid rows into the application's database through a LINQ to SQL context. Loading
' the form or picking a folder calls RetriveAMEOldInforation, which checks for marker files and
' fills the company fields and both grids through OleDb queries, disabling any tab whose file is
' absent. ActOk_Click acts on the selected tab: it skips each row whose vendor code already exists
' and otherwise inserts an address, a vendor and, where applicable, a 1099 record. For GL vendors
' the amount comes from a per-vendor query whose WHERE clause is built from the account list in
' TextBox2. StringToArray and GetSelectedGLAccounts must split that text the same way so that
' placeholders and bound values stay in step.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports WELSANOR
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient

Public Class Form_ImportOldAME
    ''' <summary>
    ''' Suffix added to the end of every data-source file name built in the Get* methods. The
    ''' existence checks in RetriveAMEOldInforation do not use it, so changing it changes which
    ''' files are queried but not which tabs are enabled.
    ''' </summary>
    Private m_strTempOld As String = "8"

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

#Region "Populate Grids"
    ''' <summary>
    ''' Binds the payroll query result to C1FlexGrid2, then hides every column and shows only
    ''' columns 1 to 3, which follow the emplid, fname, lname order of the select in
    ''' GetPayrollEmployeeInfo. Column 0 is the grid's fixed column. A row count of 1 means only the
    ''' fixed header row is present. Redraw is switched off while binding and switched back on on
    ''' both exit paths, so the grid is never left frozen.
    ''' </summary>
    Private Sub RetrivePayrollInfo()

        C1FlexGrid2.Redraw = False
        GetPayrollEmployeeInfo()

        If C1FlexGrid2.Rows.Count = 1 Then
            MsgBox("There is no Payroll Employee Records ", MsgBoxStyle.Exclamation, g_MSGText)
            C1FlexGrid2.Redraw = True
            Exit Sub
        End If

        ' Columns are hidden rather than removed, so their cell data stays readable by index
        ' through GetData.
        For Each cl As C1.Win.C1FlexGrid.Column In C1FlexGrid2.Cols
            cl.Visible = False
        Next

        C1FlexGrid2.ExtendLastCol = True
        C1FlexGrid2.Redraw = True
        C1FlexGrid2.ShowCursor = True

        C1FlexGrid2.Cols(1).Caption = "Code"
        C1FlexGrid2.Cols(1).Visible = True

        C1FlexGrid2.Cols(2).Caption = "First Name"
        C1FlexGrid2.Cols(2).Visible = True

        C1FlexGrid2.Cols(3).Caption = "Last Name"
        C1FlexGrid2.Cols(3).Visible = True

    End Sub

    ''' <summary>
    ''' Binds the GL vendor query to C1FlexGrid1 and shows four of its columns. Indexes 1, 2, 15 and
    ''' 16 are vnum, vname, vvoid and vcorr in the select of GetGLInfo, counted from 1 after the
    ''' fixed column. The hidden columns are still read by index in AddNewGLVendor, so the select's
    ''' column order and these indexes must change together.
    ''' </summary>
    Private Sub RetriveGLInfo()

        C1FlexGrid1.Redraw = False
        GetGLInfo()

        If C1FlexGrid1.Rows.Count = 1 Then
            MsgBox("There is no GL Vendor Records ", MsgBoxStyle.Exclamation, g_MSGText)
            C1FlexGrid1.Redraw = True
            Exit Sub
        End If

        For Each cl As C1.Win.C1FlexGrid.Column In C1FlexGrid1.Cols
            cl.Visible = False
        Next

        C1FlexGrid1.Cols(1).Caption = "VendorID"
        C1FlexGrid1.Cols(1).Visible = True

        C1FlexGrid1.Cols(2).Caption = "Vendor Name"
        C1FlexGrid1.Cols(2).Visible = True

        C1FlexGrid1.Cols(15).Caption = "Vendor Void"
        C1FlexGrid1.Cols(15).Visible = True

        C1FlexGrid1.Cols(16).Caption = "Vendor Corrected"
        C1FlexGrid1.Cols(16).Visible = True

        ' Sizing runs while Redraw is still False, so the grid paints once with its final row and
        ' column sizes.
        C1FlexGrid1.AutoSizeRows()
        C1FlexGrid1.AutoSizeCols()

        C1FlexGrid1.ExtendLastCol = True
        C1FlexGrid1.Redraw = True
        C1FlexGrid1.ShowCursor = True

    End Sub
#End Region

    ''' <summary>
    ''' Builds an OR chain with one positional "account1= ?" placeholder per comma-separated entry
    ''' of TextBox2. For example "4000,4010,4020" gives " account1= ? or  account1= ? or  account1=
    ''' ?". GetGLAccountInfo binds one value per entry from GetSelectedGLAccounts in the same order,
    ''' and OleDb matches "?" markers by position, so both counts must stay equal.
    ''' </summary>
    Private Function StringToArray() As String

        Dim strArray() As String = Nothing
        Dim strSelectedGLAcounts As String = Nothing
        Dim wi As Integer = 0
        Dim strText As String = String.Empty

        'Split by Comma (,)
        strArray = GetSelectedGLAccounts()

        ' Every entry except the last gets a trailing "or", so the chain never ends with a
        ' dangling operator. A single entry gives just " account1= ?".
        For wi = 0 To strArray.Length - 1
            If wi <> strArray.Length - 1 Then
                strText = strText & " account1= ? or "
            Else
                strText = strText & " account1= ?"
            End If
        Next wi

        Return strText

    End Function

    ''' <summary>
    ''' Removes the literal query prefix wherever it appears (case-sensitive) and splits the
    ''' remainder on commas. For example "SELECT * FROM Glalf WHERE (v=1) and ( 4000, 4010" gives
    ''' {"4000", " 4010"}. Entries are not trimmed here; AddFoxProValue trims each one when binding
    ''' it.
    ''' </summary>
    Private Function GetSelectedGLAccounts() As String()
        Dim strSelectedGLAcounts As String = TextBox2.Text.Replace("SELECT * FROM Glalf WHERE (v=1) and ( ", "").ToString
        Return strSelectedGLAcounts.Split(",".ToCharArray)
    End Function

    ''' <summary>
    ''' Appends one positional "?" parameter. The trimmed text is bound as a Decimal when it parses
    ''' under the invariant culture with NumberStyles.Number, which allows a sign, a decimal point
    ''' and thousands separators; otherwise it is bound as the trimmed string. For example
    ''' "1,200.50" binds 1200.50, "AB12" binds "AB12", and "00123" binds the number 123. Appending
    ''' "" turns a Nothing input into an empty string before Trim.
    ''' </summary>
    Private Shared Sub AddFoxProValue(ByVal cmd As OleDbCommand, ByVal strValue As String)
        Dim decValue As Decimal
        Dim strTrimmed As String = (strValue & "").Trim
        If Decimal.TryParse(strTrimmed, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, decValue) Then
            cmd.Parameters.AddWithValue("?", decValue)
        Else
            cmd.Parameters.AddWithValue("?", strTrimmed)
        End If
    End Sub

    ''' <summary>
    ''' GetStateList receives the state combo before any company data loads. cmbState_TextChanged
    ''' clears a two-letter state that FindStringExact cannot find among the combo's items, so the
    ''' items need to be in place before GetCompanyInfo writes the state.
    ''' </summary>
    Private Sub Form_ImportOldAME_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        GetStateList(cmbState)

        ' The folder is read only if the path already in TextBox1 exists; otherwise the tabs keep
        ' their designer state until ActSelect_Click supplies a folder.
        If System.IO.Directory.Exists(TextBox1.Text) Then
            RetriveAMEOldInforation()
        End If

        C1DockingTab4.SlideShowPage(0)
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so that data entry moves focus to the next control. A form-level
    ''' KeyDown only sees keys typed into child controls when the form's KeyPreview is on.
    ''' </summary>
    Private Sub Form_ImportOldAME_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Three marker files in the chosen folder, each named with the company ID as its extension,
    ''' decide what loads. The first gates the company fields and the whole tab control, the second
    ''' the GL tab, and the third the payroll tab. These names differ from the data files the Get*
    ''' methods actually open.
    ''' </summary>
    Private Sub RetriveAMEOldInforation()

        ' When the first marker is absent, nothing is read and the whole tab control is disabled,
        ' so the other two checks are never reached.
        If System.IO.File.Exists(TextBox1.Text & "\00001311." & g_strMyCompanyID) Then

            GetCompanyInfo()
            C1DockingTab4.Enabled = True

            If System.IO.File.Exists(TextBox1.Text & "\00001211." & g_strMyCompanyID) Then
                RetriveGLInfo()
                C1DockingTabPage_GL.Enabled = True
            Else
                C1DockingTabPage_GL.Enabled = False
            End If

            If System.IO.File.Exists(TextBox1.Text & "\00001111." & g_strMyCompanyID) Then
                RetrivePayrollInfo()
                C1DockingTabPage_PR.Enabled = True
            Else
                C1DockingTabPage_PR.Enabled = False
            End If

        Else
            C1DockingTab4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Accepts a folder from the dialog and reloads all tabs from it. DirectoryInfo.FullName gives
    ''' the absolute form of the selected path, which the later file-name concatenations build on.
    ''' </summary>
    Private Sub ActSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActSelect.Click
        Dim oFolderBrowseDlg As New FolderBrowserDialog

        If oFolderBrowseDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dirTmpInfo As New IO.DirectoryInfo(oFolderBrowseDlg.SelectedPath)

            TextBox1.Text = dirTmpInfo.FullName

            If System.IO.Directory.Exists(TextBox1.Text) Then
                RetriveAMEOldInforation()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Acts on the selected tab: index 0 is company details, 1 is GL vendors and 2 is payroll.
    ''' These indexes must match the page order of C1DockingTab4.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        Dim drv As C1.Win.C1FlexGrid.Row
        Dim strResult As String = Nothing
        Dim strVendorType As String = Nothing
        Dim strSQLAcounts As String = String.Empty
        Dim strMSG As String = Nothing

        Try

            ' The bar steps once per inserted row only. Rows skipped as duplicates do not advance
            ' it, so it can stop short of Maximum.
            ProgressBar1.Minimum = 0
            ProgressBar1.Step = 1

            'Business Information
            Select Case Me.C1DockingTab4.SelectedIndex
                Case 0
                    UpdateBusinessInfo()
                Case 1
                    ' With TextBox2 empty, strSQLAcounts stays empty, and AddNewGLVendor then
                    ' inserts the address and vendor but no 1099 record.
                    If TextBox2.Text.Length <> 0 Then
                        'Turn textBox2 into an Array.
                        strSQLAcounts = StringToArray()
                    End If

                    ' In select-all mode every data row is processed and row 0, the fixed header,
                    ' is skipped, so Maximum is Rows.Count - 1. For example, 10 data rows with 3
                    ' vendors already present give 7 steps and 3 messages.
                    If chkSelectAllGL.Checked Then
                        ProgressBar1.Maximum = (C1FlexGrid1.Rows.Count - 1)
                        For Each drv In C1FlexGrid1.Rows
                            If drv.Index > 0 Then
                                ' A non-empty result from FindVendorID means a vendor with this
                                ' code already exists, so the row is reported and not inserted.
                                strResult = FindVendorID(C1FlexGrid1.GetData(drv.Index, 1).ToString)
                                If strResult.Length <> 0 Then
                                    strMSG = "The Vendor #" & C1FlexGrid1.GetData(drv.Index, 1).ToString & " is already in table."
                                    MsgBox(strMSG, MsgBoxStyle.Information, g_MSGText)
                                Else
                                    AddNewGLVendor(drv.Index, strSQLAcounts)
                                    ProgressBar1.PerformStep()
                                End If
                            End If
                        Next
                    Else
                        ' Without select-all, only the rows the user selected in the grid are
                        ' processed, and Maximum is their count.
                        ProgressBar1.Maximum = (C1FlexGrid1.Rows.Selected.Count)
                        For Each drv In C1FlexGrid1.Rows.Selected
                            strResult = FindVendorID(C1FlexGrid1.GetData(drv.Index, 1).ToString)
                            If strResult.Length <> 0 Then
                                strMSG = "The Vendor #" & C1FlexGrid1.GetData(drv.Index, 1).ToString & " is already in table."
                                MsgBox(strMSG, MsgBoxStyle.Information, g_MSGText)
                            Else
                                AddNewGLVendor(drv.Index, strSQLAcounts)
                                ProgressBar1.PerformStep()
                            End If
                        Next
                    End If

                    ' This message appears after the loop whatever happened to each row.
                    ' AddNewGLVendor catches its own exceptions, so one failed row shows its own
                    ' error and the loop goes on.
                    MsgBox("All GL Vendors are added in the table.", MsgBoxStyle.Information, g_MSGText)

                Case 2
                    ' Same two modes as the GL tab, with vendor codes from column 1 of the payroll
                    ' grid and rows inserted through AddNewPRVendor.
                    If chkSelectAllPR.Checked Then
                        ProgressBar1.Maximum = (C1FlexGrid2.Rows.Count - 1)
                        For Each drv In C1FlexGrid2.Rows
                            If drv.Index > 0 Then
                                strResult = FindVendorID(C1FlexGrid2.GetData(drv.Index, 1).ToString)
                                If strResult.Length <> 0 Then
                                    strMSG = "The Vendor #" & C1FlexGrid2.GetData(drv.Index, 1).ToString & " is already in table."
                                    MsgBox(strMSG, MsgBoxStyle.Information, g_MSGText)
                                Else
                                    AddNewPRVendor(drv.Index)
                                    ProgressBar1.PerformStep()
                                End If
                            End If
                        Next
                    Else
                        ProgressBar1.Maximum = C1FlexGrid2.Rows.Selected.Count
                        For Each drv In C1FlexGrid2.Rows.Selected
                            strResult = FindVendorID(C1FlexGrid2.GetData(drv.Index, 1).ToString)
                            If strResult.Length <> 0 Then
                                strMSG = "The Vendor #" & C1FlexGrid2.GetData(drv.Index, 1).ToString & " is already in table."
                                MsgBox(strMSG, MsgBoxStyle.Information, g_MSGText)
                            Else
                                AddNewPRVendor(drv.Index)
                                ProgressBar1.PerformStep()
                            End If
                        Next
                    End If
                    MsgBox("All Payroll Vendors are added in the table.", MsgBoxStyle.Information, g_MSGText)
            End Select

            ' Reached only when the loop finishes; on the Catch path the bar is left at its last
            ' position.
            ProgressBar1.Value = 0

        Catch ex As Exception
            ' An exception thrown outside the Add* methods, for example while reading a grid cell,
            ' ends the remaining rows of the loop here.
            MsgBox("Error=>" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up a vendor by its code and returns that vendor's Id as a string, or an empty string
    ''' when no vendor matches. Tracking is turned off because the result is only read. Any
    ''' exception also returns an empty string, which ActOk_Click treats as "not present" and then
    ''' inserts the row.
    ''' </summary>
    Private Function FindVendorID(ByVal strID As String) As String

        Dim VendorID As String = String.Empty

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            db.ObjectTrackingEnabled = False

            Dim q = (From a In db.Main_Vendors _
                     Where a.VendorID.Equals(strID)).FirstOrDefault

            If Not q Is Nothing Then
                VendorID = q.Id
            End If

            Return VendorID

        Catch ex As Exception
            Return String.Empty
        End Try

    End Function

    Private Sub UpdateBusinessInfo()

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, "DATA EXCHANGE")
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one payroll grid row as an address, a vendor of type "PR" and a 1099 record. Each
    ''' insert is followed by its own SubmitChanges, because the next row needs the Id the database
    ''' generated for the previous one. Each submit commits on its own, so an exception part way
    ''' through leaves the earlier rows in place. Errors are shown here and the method returns
    ''' normally to the caller's loop.
    ''' </summary>
    Private Sub AddNewPRVendor(ByVal intLine As Integer)

        Try

            Dim strVendorType As String = "PR"
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim newAddress As New Main_AddressInfo()

            newAddress.Address1 = C1FlexGrid2.GetData(intLine, 4).ToString & ""
            newAddress.Address2 = C1FlexGrid2.GetData(intLine, 5).ToString & ""
            newAddress.City = C1FlexGrid2.GetData(intLine, 6).ToString & ""
            newAddress.State = C1FlexGrid2.GetData(intLine, 7).ToString.ToUpper & ""
            newAddress.Zip = C1FlexGrid2.GetData(intLine, 8).ToString & ""
            newAddress.Phone = C1FlexGrid2.GetData(intLine, 9).ToString & ""

            db.Main_AddressInfo.InsertOnSubmit(newAddress)
            db.SubmitChanges()

            Dim newVendor As New Main_Vendors()

            newVendor.VendorID = C1FlexGrid2.GetData(intLine, 1).ToString & ""
            ' The vendor name joins first name (column 2) and last name (column 3) with a single
            ' space.
            newVendor.VendorName = C1FlexGrid2.GetData(intLine, 2).ToString & " " & C1FlexGrid2.GetData(intLine, 3).ToString
            newVendor.FederalID = C1FlexGrid2.GetData(intLine, 10).ToString & ""
            ' newAddress.Id is only filled after the SubmitChanges above; read before that, it
            ' would hold the default value.
            newVendor.IdAddressInfo = newAddress.Id
            newVendor.Type1099 = strVendorType
            newVendor.BoxNumber1099 = C1FlexGrid2.GetData(intLine, 14).ToString.ToUpper & ""

            db.Main_Vendors.InsertOnSubmit(newVendor)
            db.SubmitChanges()

            Dim newRecord As New Main_1099()
            ' The 1099 record links to the generated vendor Id, not to the vendor code in column
            ' 1.
            newRecord.VendorID = newVendor.Id
            newRecord.Type1099 = strVendorType
            ' Void and Corrected become 1 or 0 by comparing the cell text with "TRUE" in upper
            ' case, so "true" and "True" both count. Field1 and Field10 keep "TRUE" or an empty
            ' string. The other fields copy the cell text, with column = field number + 16; for
            ' example Field5 comes from column 21.
            newRecord.Void = IIf(C1FlexGrid2.GetData(intLine, 15).ToString.ToUpper = "TRUE", 1, 0)
            newRecord.Corrected = IIf(C1FlexGrid2.GetData(intLine, 16).ToString.ToUpper = "TRUE", 1, 0)
            newRecord.Field1 = IIf(C1FlexGrid2.GetData(intLine, 17).ToString.ToUpper = "TRUE", "TRUE", "")
            newRecord.Field2 = C1FlexGrid2.GetData(intLine, 18).ToString & ""
            newRecord.Field3 = C1FlexGrid2.GetData(intLine, 19).ToString & ""
            newRecord.Field4 = C1FlexGrid2.GetData(intLine, 20).ToString & ""
            newRecord.Field5 = C1FlexGrid2.GetData(intLine, 21).ToString & ""
            newRecord.Field6 = C1FlexGrid2.GetData(intLine, 22).ToString & ""
            newRecord.Field7 = C1FlexGrid2.GetData(intLine, 23).ToString & ""
            newRecord.Field8 = C1FlexGrid2.GetData(intLine, 24).ToString & ""
            newRecord.Field9 = C1FlexGrid2.GetData(intLine, 25).ToString & ""
            newRecord.Field10 = IIf(C1FlexGrid2.GetData(intLine, 26).ToString.ToUpper = "TRUE", "TRUE", "")
            newRecord.Field11 = C1FlexGrid2.GetData(intLine, 27).ToString & ""
            newRecord.Field12 = C1FlexGrid2.GetData(intLine, 28).ToString & ""
            newRecord.Field13 = C1FlexGrid2.GetData(intLine, 29).ToString & ""
            newRecord.Field14 = C1FlexGrid2.GetData(intLine, 30).ToString & ""
            newRecord.Field15 = C1FlexGrid2.GetData(intLine, 31).ToString & ""
            newRecord.Field16 = C1FlexGrid2.GetData(intLine, 32).ToString & ""
            newRecord.Field17 = C1FlexGrid2.GetData(intLine, 33).ToString & ""
            newRecord.Field18 = C1FlexGrid2.GetData(intLine, 34).ToString & ""
            newRecord.Field19 = C1FlexGrid2.GetData(intLine, 35).ToString & ""
            newRecord.Field20 = C1FlexGrid2.GetData(intLine, 36).ToString & ""
            newRecord.Field21 = C1FlexGrid2.GetData(intLine, 37).ToString & ""
            newRecord.Field22 = C1FlexGrid2.GetData(intLine, 38).ToString & ""
            newRecord.Field23 = C1FlexGrid2.GetData(intLine, 39).ToString & ""

            db.Main_1099.InsertOnSubmit(newRecord)
            db.SubmitChanges()

        Catch ex As Exception
            MsgBox("Error=>" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one GL grid row as an address and a vendor, plus a 1099 record when account
    ''' placeholders were built. As in AddNewPRVendor, each insert is submitted separately so that
    ''' generated Ids can feed the next row. Column indexes follow the select in GetGLInfo: 4 to 9
    ''' hold the address fields, 11 is vtrid, 15 is vvoid and 16 is vcorr.
    ''' </summary>
    Private Sub AddNewGLVendor(ByVal intLine As Integer, ByVal strSQLAccounts As String)

        Try

            Dim strVendorType As String = String.Empty
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim newAddress As New Main_AddressInfo()

            newAddress.Address1 = C1FlexGrid1.GetData(intLine, 4).ToString & ""
            newAddress.Address2 = C1FlexGrid1.GetData(intLine, 5).ToString & ""
            newAddress.City = C1FlexGrid1.GetData(intLine, 6).ToString & ""
            newAddress.State = C1FlexGrid1.GetData(intLine, 7).ToString.ToUpper & ""
            newAddress.Zip = C1FlexGrid1.GetData(intLine, 8).ToString & ""
            newAddress.Phone = C1FlexGrid1.GetData(intLine, 9).ToString & ""

            db.Main_AddressInfo.InsertOnSubmit(newAddress)
            db.SubmitChanges()

            ' The vendor type is derived from column 15, upper-cased. Each value listed maps to
            ' "MR"; any other value, for example "FALSE", leaves the type as an empty string, and
            ' that empty type is stored on both the vendor and the 1099 record.
            Select Case C1FlexGrid1.GetData(intLine, 15).ToString.ToUpper

                Case "TRUE"
                    strVendorType = "MR"
                Case "REGULAR"
                    strVendorType = "MR"
                Case "MISCELLANOUS"
                    strVendorType = "MR"
                Case "X_MISC_PAID_PAY"
                    strVendorType = "MR"
                Case "X_FICAYFICA"
                    strVendorType = "MR"
                Case "X_FICAMEDCANAKPERS"
                    strVendorType = "MR"
                Case "ATTY"
                    strVendorType = "MR"
                Case "MATTY"
                    strVendorType = "MR"
                Case "SATTY"
                    strVendorType = "MR"
                Case "BARTER"
                    strVendorType = "MR"
                Case "BY_THE_BOX"
                    strVendorType = "MR"
                Case "IND_CONT"
                    strVendorType = "MR"
                Case "PRI_CONT"
                    strVendorType = "MR"
                Case "LOB_VOTE"
                    strVendorType = "MR"
                Case "X_ACA_CODE"
                    strVendorType = "MR"

            End Select

            ' The box number is column 16 in upper case. The box-to-field mapping below compares
            ' against it, so the comparisons use upper-case literals such as "1A" and "5A".
            Dim vcBoxNumber As String = C1FlexGrid1.GetData(intLine, 16).ToString.ToUpper & ""

            Dim newVendor As New Main_Vendors()

            newVendor.VendorID = C1FlexGrid1.GetData(intLine, 1).ToString & ""
            newVendor.VendorName = C1FlexGrid1.GetData(intLine, 2).ToString & ""
            newVendor.FederalID = C1FlexGrid1.GetData(intLine, 11).ToString & ""
            newVendor.IdAddressInfo = newAddress.Id
            newVendor.Type1099 = strVendorType
            newVendor.BoxNumber1099 = vcBoxNumber

            db.Main_Vendors.InsertOnSubmit(newVendor)
            db.SubmitChanges()

            ' Without account placeholders no amount can be queried, so no 1099 record is written.
            If strSQLAccounts.Length <> 0 Then

                Dim newRecord As New Main_1099()
                newRecord.VendorID = newVendor.Id
                newRecord.Type1099 = strVendorType
                newRecord.Void = False
                newRecord.Corrected = False

                ' The amount is looked up with the grid's vendor code (column 1). Both
                ' decResult.ToString and CDec use the current culture, so the text stored in the
                ' field converts back to the same value.
                Dim decResult As Decimal = GetGLAccountInfo(C1FlexGrid1.GetData(intLine, 1).ToString, strSQLAccounts)
                Dim strResult As String = decResult.ToString

                With newRecord
                    ' The type and box number pick which FieldN receives the amount text. Most
                    ' boxes also set TotalAmount, while a few set FederalAmount instead: box 6 for
                    ' "PT", 8 for "FR", 5A for "A", 4 for "B", and 5 for "C" and "F". A box with
                    ' no matching case leaves every amount unset, but the record is still
                    ' inserted.
                    Select Case strVendorType
                        Case "MR"
                            ' For type "MR", box 1 fills Field1 and box 2 fills Field2, and both
                            ' set TotalAmount. For example, box "2" with an amount of 70 gives
                            ' Field2 = "70" and TotalAmount = 70.
                            Select Case vcBoxNumber
                                Case "1"
                                    .Field1 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "2"
                                    .Field2 = strResult
                                    .TotalAmount = CDec(strResult)
                            End Select
                        Case "PR", "NE", "NP"

                            Select Case vcBoxNumber
                                Case "1"
                                    .Field1 = strResult
                                    .TotalAmount = CDec(strResult)
                            End Select

                        Case "PT"

                            Select Case vcBoxNumber
                                Case "1"
                                    .Field1 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "6"
                                    .Field6 = strResult
                                    .FederalAmount = CDec(strResult)
                            End Select

                        Case "MS"

                        Case "IT", "IN"

                            Select Case vcBoxNumber
                                Case "2"
                                    .Field2 = strResult
                                    .TotalAmount = CDec(strResult)
                            End Select

                        Case "FR"
                            ' Type "FR" does not map box numbers straight to field numbers. For
                            ' example, box 1A goes to Field2, 5A to Field4 and 6 to Field8.
                            Select Case UCase(vcBoxNumber)
                                Case "1A"
                                    .Field2 = strResult
                                    .TotalAmount = CDec(strResult)
                                Case "5A"
                                    .Field4 = strResult
                                    .TotalAmount = CDec(strResult)
                                Case "6"
                                    .Field8 = strResult
                                    .TotalAmount = CDec(strResult)
                                Case "8"
                                    .Field9 = strResult
                                    .FederalAmount = CDec(strResult)
                                Case "13"
                                    .Field13 = strResult
                                    .TotalAmount = CDec(strResult)
                                Case "14"
                                    .Field14 = strResult
                                    .TotalAmount = CDec(strResult)
                                Case "15"
                                    .Field15 = strResult
                                    .TotalAmount = CDec(strResult)
                            End Select
                        Case "A"
                            Select Case vcBoxNumber
                                Case "1"
                                    .Field1 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "3"
                                    .Field3 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "5A"
                                    .Field4 = strResult
                                    .FederalAmount = CDec(strResult)

                                Case "6"
                                    .Field8 = strResult
                                    .TotalAmount = CDec(strResult)

                            End Select
                        Case "B"

                            Select Case vcBoxNumber
                                Case "1"
                                    .Field1 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "2"
                                    .Field2 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "4"
                                    .Field4 = strResult
                                    .FederalAmount = CDec(strResult)

                                Case "6"
                                    .Field10 = strResult
                                    .TotalAmount = CDec(strResult)

                            End Select

                        Case "C"

                            Select Case UCase(vcBoxNumber)
                                Case "1"
                                    .Field2 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "3"
                                    .Field3 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "4"
                                    .Field4 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "5"
                                    .Field5 = strResult
                                    .FederalAmount = CDec(strResult)

                                Case "6"
                                    .Field6 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "7"
                                    .Field7 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "8"
                                    .Field8 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "9"
                                    .Field9 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "10"
                                    .Field10 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "13"
                                    .Field13 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "14"
                                    .Field14 = strResult
                                    .TotalAmount = CDec(strResult)

                            End Select

                        Case "F"
                            Select Case vcBoxNumber
                                Case "2"
                                    .Field2 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "3"
                                    .Field3 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "4"
                                    .Field4 = strResult
                                    .TotalAmount = CDec(strResult)

                                Case "5"
                                    .Field5 = strResult
                                    .FederalAmount = CDec(strResult)

                                Case "6"
                                    .Field6 = strResult
                                    .TotalAmount = CDec(strResult)

                            End Select

                    End Select
                End With

                ' The record is submitted on its own. If this fails, the address and vendor
                ' inserted above stay in the database.
                db.Main_1099.InsertOnSubmit(newRecord)
                db.SubmitChanges()

            End If


        Catch ex As Exception
            ' The error is reported here and the method returns normally, so the caller's loop
            ' moves on to the next row.
            MsgBox("Error=>" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Reads employee code, first name and last name from the payroll data file and binds them to
    ''' C1FlexGrid2. On any error a message is shown and the grid keeps its previous DataSource. The
    ''' connection is closed in Finally on every path.
    ''' </summary>
    Private Sub GetPayrollEmployeeInfo()

        ' The data source is built from the folder, a fixed file name, the company ID and
        ' m_strTempOld. For example, folder "C:\Data" with company ID "ABC" and suffix "8" gives
        ' "C:\Data\00001100.ABC8".
        Dim connectionString As String = "provider=VFPOLEDB.1;Data Source=" & TextBox1.Text & "\00001100." & g_strMyCompanyID & m_strTempOld
        Dim conexionExcel As New OleDbConnection(connectionString)

        Try
            conexionExcel.Open()

            Dim adaptador As New OleDbDataAdapter("select emplid, fname, lname from Pramalf", conexionExcel)
            Dim dataSet As New DataSet

            adaptador.Fill(dataSet, "TABLE_NAME2")
            C1FlexGrid2.DataSource = dataSet.Tables("TABLE_NAME2")

        Catch ole As OleDb.OleDbException
            MessageBox.Show(ole.Message, "General Ledger Account")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AME3 DataTransfer")
        Finally
            conexionExcel.Close()
        End Try

    End Sub

    Private Sub GetGLInfo()

        ' The file name is built the same way as in GetPayrollEmployeeInfo, with a different fixed
        ' base name.
        Dim connectionString As String = "provider=VFPOLEDB.1;Data Source=" & TextBox1.Text & "\00001200." & g_strMyCompanyID & m_strTempOld
        Dim conexionExcel As New OleDbConnection(connectionString)

        Try
            conexionExcel.Open()

            ' Rows whose x_origol is 'I' are left out, and the rest are sorted by vnum. The order
            ' of the selected columns fixes the grid column indexes that RetriveGLInfo and
            ' AddNewGLVendor rely on.
            Dim adaptador As New OleDbDataAdapter("select vnum, vname, vbusnam,vadr1, vadr2, vctycd, vstecd, vzpcd, vphone,verid, vtrid, vssno, vnhic, vnhin,  vvoid, vcorr  From World00 WHERE (x_origol <> 'I') ORDER By vnum ", conexionExcel)
            Dim dataSet As New DataSet

            adaptador.Fill(dataSet, "TABLE_NAME1")
            C1FlexGrid1.DataSource = dataSet.Tables("TABLE_NAME1")

        Catch ole As OleDb.OleDbException
            MessageBox.Show(ole.Message, "Payroll Employee Information")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AME3 DataTransfer")
        Finally
            conexionExcel.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns one vendor's net amount from world29 across the selected accounts. The first
    ''' parameter binds vnum and the rest bind the account entries from GetSelectedGLAccounts, in
    ''' the same order as the placeholders in strSQLAccounts. decReturn starts at 0, so a vendor
    ''' with no matching rows gives 0. On any error a message is shown and 0 is returned, and the
    ''' caller stores that 0 as the amount.
    ''' </summary>
    Private Function GetGLAccountInfo(ByVal idVendor As String, ByVal strSQLAccounts As String) As Decimal

        Dim decReturn As Decimal = Nothing
        Dim connectionString As String = "provider=VFPOLEDB.1;Data Source=" & TextBox1.Text & "\00001210." & g_strMyCompanyID & m_strTempOld
        Dim conexionExcel As New OleDbConnection(connectionString)

        Try
            conexionExcel.Open()

            ' strSQLAccounts goes into the SQL text as it stands. Built by StringToArray, it holds
            ' only "account1= ?" markers joined by "or", so every value still travels as a
            ' parameter.
            Dim cmd As New OleDbCommand("select vocrdr, vamount  from " & "world29 WHERE vnum=? and (" & strSQLAccounts & ")", conexionExcel)
            AddFoxProValue(cmd, idVendor)
            For Each strAccount As String In GetSelectedGLAccounts()
                AddFoxProValue(cmd, strAccount)
            Next
            Dim adaptador As New OleDbDataAdapter(cmd)
            Dim dataSet As New DataSet

            adaptador.Fill(dataSet, "abc")

            With dataSet.Tables("abc")

                For i As Integer = 0 To .Rows.Count - 1
                    ' The sign depends on the first selected column. A row reading "C" adds Val
                    ' of the second column, and any other value subtracts it. For example the rows
                    ' ("C",100) and ("D",30) give 70. Val takes only the leading numeric part, so
                    ' non-numeric text counts as 0.
                    If .Rows(i).Item(0).ToString = "C" Then
                        decReturn = decReturn + Val(.Rows(i).Item(1).ToString)
                    Else
                        decReturn = decReturn - Val(.Rows(i).Item(1).ToString)
                    End If
                Next
            End With

            Return decReturn

        Catch ole As OleDb.OleDbException
            MessageBox.Show(ole.Message, "General Ledger Account")
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AME3 DataTransfer")
            Return 0
        Finally
            conexionExcel.Close()
        End Try

    End Function


    ''' <summary>
    ''' Fills the company fields from the row of Compalf whose cid equals the company ID. When
    ''' several rows match, each overwrites the fields, so the last row's values remain. When none
    ''' match, the fields keep their previous values. Exceptions are caught without a message, and
    ''' the connection is closed in Finally.
    ''' </summary>
    Private Sub GetCompanyInfo()

        Dim strPath As String = TextBox1.Text
        Dim connectionString As String = "provider=VFPOLEDB.1;Data Source=" & strPath & "\00001300." & g_strMyCompanyID & m_strTempOld
        Dim conexionExcel As New OleDbConnection(connectionString)

        Try
            conexionExcel.Open()

            Dim cmd As New OleDbCommand("select cid, cein, cname, cbsnam, cadrl1, cadrl2, cctycd, cstecd, czpcd, ccphon, ccfax, ccemal  from Compalf where cid=?", conexionExcel)
            AddFoxProValue(cmd, g_strMyCompanyID)
            Dim adaptador As New OleDbDataAdapter(cmd)
            Dim dataSet As New DataSet

            adaptador.Fill(dataSet, "TABLE_NAME")

            With dataSet.Tables("TABLE_NAME")

                For i As Integer = 0 To .Rows.Count - 1

                    TextBox3.Text = .Rows(i).Item(0).ToString & ""
                    TextBox9.Text = .Rows(i).Item(2).ToString & ""
                    TextBox8.Text = .Rows(i).Item(3).ToString & ""

                    ' Column 1 (cein) goes to MaskedTextBox1, so the field order on the form is
                    ' not the order of the select list.
                    MaskedTextBox1.Text = .Rows(i).Item(1).ToString & ""

                    TextBox4.Text = .Rows(i).Item(4).ToString & ""
                    TextBox5.Text = .Rows(i).Item(5).ToString & ""
                    TextBox6.Text = .Rows(i).Item(6).ToString & ""
                    ' Assigning the state text raises cmbState_TextChanged, which upper-cases a
                    ' two-letter value and clears it if it is not in the combo's list.
                    cmbState.Text = .Rows(i).Item(7).ToString & ""
                    MaskedTextBox2.Text = .Rows(i).Item(8).ToString & ""
                    MaskedTextBox3.Text = .Rows(i).Item(9).ToString & ""
                    MaskedTextBox4.Text = .Rows(i).Item(10).ToString & ""
                    TextBox7.Text = .Rows(i).Item(11).ToString & ""
                Next

            End With

        Catch oleDbEx As OleDbException
        Catch ex As Exception
        Finally
            conexionExcel.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs only when the text is exactly two characters long: it upper-cases the text and keeps it
    ''' only if FindStringExact finds a matching item. For example "tx" becomes "TX" and is kept if
    ''' "TX" is an item, while "zz" is cleared. Assigning Text inside this handler raises it again,
    ''' and the nested call sees either the same upper-case text or an empty string, so it stops
    ''' there.
    ''' </summary>
    Private Sub cmbState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.TextChanged
        Dim strItem As Integer = 0

        If cmbState.Text.Length = 2 Then
            cmbState.Text = cmbState.Text.ToUpper.ToString 'Up Case
            strItem = cmbState.FindStringExact(cmbState.Text)

            If strItem = -1 Then 'when it is not in the list
                cmbState.Text = String.Empty
            End If
        End If
    End Sub

End Class
