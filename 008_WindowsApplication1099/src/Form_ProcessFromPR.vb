' Loads the payroll entries for the current taxable year into a grid, and on Process creates one
' MISC 1099 vendor per grid row from the matching payroll employee. For each vendor it creates, it
' writes the new vendor's Id back into the Main_Vendors row whose Id equals that grid row's stored
' entry id. The grid carries the data between the steps: column 1 holds the employee code (the
' only editable cell), column 2 holds the payroll employee Id, and each row's UserData holds the
' EntryID.
Imports C1.Win.C1Ribbon
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlServerCe
Imports System.Windows.Forms.DialogResult
Imports WindowsApplication_1099.Utility
Imports WELSANOR

Friend Class Form_ProcessFromPR

    Private Sub ActProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActProcess.Click

        Dim lnEntryID As Long = 0
        Dim lnVendorID As Long = 0

        Try
            ProgressBar1.Minimum = 0
            ProgressBar1.Step = 1
            ' Rows are processed from Rows.Fixed onward. For example, with one fixed row and four
            ' rows in total, rows 1 to 3 are processed and the bar reaches its maximum of 3.
            ProgressBar1.Maximum = C1FlexGrid.Rows.Count - 1

            For X As Integer = C1FlexGrid.Rows.Fixed To C1FlexGrid.Rows.Count - 1

                ' This is the EntryID stored by RetrieveEntriesInfomation. It selects which
                ' Main_Vendors row gets updated.
                Dim lnRowID As Long = CLng(C1FlexGrid.Rows(X).UserData)
                lnVendorID = 0
                lnEntryID = 0

                ' Column 1 is user-editable, so an edited code flows into the new vendor's
                ' VendorID text. When creation fails, the update is skipped and the loop moves on.
                If AddNew1099FromPayroll(CLng(C1FlexGrid(X, 2)), C1FlexGrid(X, 1).ToString, lnEntryID) = True Then

                    ' The inner Try lets one failed update show a message without stopping the
                    ' remaining rows.
                    Try
                        Using db As New MyDatabaseContext(g_strConnectionString)
                            db.ExecuteCommand("UPDATE Main_Vendors SET VendorID = " & lnEntryID & ", Type1099 = 'MISC' WHERE Id = " & lnRowID)
                        End Using

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try

                End If

                ProgressBar1.PerformStep()
            Next X

            ProgressBar1.Value = 0
            ' The form closes only after every row has been tried. An exception reaching the outer
            ' handler stops the remaining rows and leaves the form open.
            Me.Close()

        Catch ex As Exception
            MsgBox("Error:  " & ex.Message, MsgBoxStyle.Exclamation, "INC")
        End Try

    End Sub
    ''' <summary>
    ''' Returns True and sets lnVendorID to the Id of the first vendor whose FederalID matches
    ''' either argument. First throws when nothing matches, so a missing vendor ends in the Catch,
    ''' returns False and leaves lnVendorID unchanged.
    ''' </summary>
    Function CheckVendorExist(ByVal FederalID As String, ByVal EmployeeSSN As String, ByRef lnVendorID As Long) As Boolean

        Dim blnResult As Boolean = False

        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                ' Tracking is turned off because the query only reads.
                db.ObjectTrackingEnabled = False
                Dim objVendor = (From vend In db.Main_Vendors
                                 Where vend.FederalID = FederalID Or
                                       vend.FederalID = EmployeeSSN).First

                If objVendor IsNot Nothing Then
                    blnResult = True
                    lnVendorID = objVendor.Id
                End If

                CheckVendorExist = blnResult
            End Using

        Catch ex As Exception
            CheckVendorExist = False

        End Try

    End Function

    Private Sub Form_ProcessFromPR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Get1099FormList(cmb1099Form)
        ' This selects the eleventh entry filled by Get1099FormList, and it throws if that list
        ' has fewer than eleven items.
        cmb1099Form.SelectedIndex = 10

        For Each itemMisc In listBox1099_MISC
            cmbBoxNumber.Items.Add(itemMisc)
        Next

        ' The grid is filled last, after both combo boxes are ready.
        RetrieveEntriesInfomation()
    End Sub

    ''' <summary>
    ''' Appends one grid row per PRC_EntryInfo record of g_strYear to any rows already present.
    ''' Because cn.Open sits outside the Try, a connection failure propagates to the Load handler
    ''' instead of showing the message here.
    ''' </summary>
    Sub RetrieveEntriesInfomation()
        Dim strCommand As String = String.Empty

        strCommand = "SELECT EmployeeCode, ID, SSN, LName, FName, PRC_EntryInfo.section1099, TaxType, TaxableYear, TaxID, Amount_Processed, EntryID FROM PRC_EntryInfo WHERE TaxableYear=@TaxableYear"

        Using cn As New SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlCeCommand(strCommand, cn)
                cmd.Parameters.AddWithValue("@TaxableYear", CStr(g_strYear))
                cn.Open()
                Try
                    Using reader As SqlCeDataReader = cmd.ExecuteReader()
                        While reader.Read
                            C1FlexGrid.Rows.Add()
                            ' Appending "" to ToString turns a DBNull field into an empty string,
                            ' so an empty column shows as a blank cell.
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 1) = (reader("EmployeeCode")).ToString & ""
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 2) = (reader("ID")).ToString & ""
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 3) = (reader("SSN")).ToString & ""

                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 4) = (reader("LName")).ToString & ""
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 5) = (reader("FName")).ToString & ""
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 6) = (reader("section1099")).ToString & ""

                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 7) = (reader("TaxType")).ToString & ""
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 8) = (reader("TaxableYear")).ToString & ""
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 9) = (reader("TaxID")).ToString & ""
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 10) = (reader("Amount_Processed")).ToString & ""
                            C1FlexGrid.Rows(C1FlexGrid.Rows.Count - 1).UserData = reader("EntryID")
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Finally
                    ' Columns are resized even after a read error, so any rows already read stay
                    ' visible.
                    C1FlexGrid.AutoSizeCols()
                End Try
            End Using
        End Using

    End Sub

    Private Sub C1FlexGrid_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid.BeforeEdit
        ' Only column 1 (the employee code) can be edited; every other cell cancels the edit.
        Select Case e.Col
            Case 1
                Exit Sub
            Case Else
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' Builds a vendor from the payroll employee with the given Id and returns its new Id through
    ''' lnNewVendorID. First throws when no employee matches, which lands in the Catch and returns
    ''' False.
    ''' </summary>
    Private Function AddNew1099FromPayroll(ByVal EmployeeID As Long, ByVal EmployeeCode As String, ByRef lnNewVendorID As Long) As Boolean
        Dim blnResult As Boolean = False

        Dim objSecurityManager As New WELSANOR.MainSecurityManager

        Try
            Dim objVendor As Main_Vendors
            Using db As New MyDatabaseContext(g_strConnectionString)

                Dim objPayrollEmployeeInfo As PR_EmployeeInfo = (From PREmp In db.PR_EmployeeInfo
                                                                 Where PREmp.Id = EmployeeID).First

                If Not IsNothing(objPayrollEmployeeInfo) Then

                    lnNewVendorID = 0
                    ' Each created vendor is a MISC 1099 vendor using box 1 and sharing the
                    ' employee's address record.
                    objVendor = New Main_Vendors With {.IdAddressInfo = objPayrollEmployeeInfo.IdAddress,
                                                       .Type1099 = "MISC",
                                                       .BoxNumber1099 = 1}

                    With objVendor
                        .PaymentTermsDays = 0
                        .DiscountPercentage = 0.0
                        .DaysForDiscount = 0

                        ' For example, code E12 gives "E12 EMPLOYEE FROM PAYROLL " followed by
                        ' g_strYear.
                        .VendorID = EmployeeCode & " EMPLOYEE FROM PAYROLL " & g_strYear
                        .Comments = "ONE TIME PAYMENT - PROCESS IN " & g_strYear

                        ' The business name is used only when it is present and non-empty;
                        ' otherwise the name is first name, a space, then last name.
                        If IsNothing(objPayrollEmployeeInfo.BusinessName) Then
                            .VendorName = objPayrollEmployeeInfo.FName & " " & objPayrollEmployeeInfo.LName
                        Else
                            .VendorName = IIf(objPayrollEmployeeInfo.BusinessName.Length <> 0, objPayrollEmployeeInfo.BusinessName, objPayrollEmployeeInfo.FName & " " & objPayrollEmployeeInfo.LName)
                        End If

                        ' The value is decrypted only to test whether it is empty. Removing
                        ' "&nbsp;" and trimming means a value holding only those falls back to the
                        ' SSN. The stored field itself is copied unchanged.
                        Dim strFederalID As String = objSecurityManager.StringDecrypt(objPayrollEmployeeInfo.FederalID & "", g_MSGText)
                        strFederalID = strFederalID.Replace("&nbsp;", "").Trim

                        If strFederalID.Length > 0 Then
                            .FederalID = objPayrollEmployeeInfo.FederalID & ""
                        Else
                            .FederalID = objPayrollEmployeeInfo.SSN & ""
                        End If
                        .CreateDate = Today()
                    End With

                    db.Main_Vendors.InsertOnSubmit(objVendor)
                    db.SubmitChanges()
                    ' The Id is read after SubmitChanges, which fills in the key the database
                    ' generated for the inserted row.
                    lnNewVendorID = objVendor.Id
                    blnResult = True
                End If

                AddNew1099FromPayroll = blnResult
            End Using

        Catch ex As Exception
            ' Returning False makes ActProcess_Click skip the Main_Vendors update for this row.
            MsgBox("Error creating a 1099 record for." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            AddNew1099FromPayroll = False
        End Try


    End Function

    ''' <summary>
    ''' Closes the form without creating or updating any vendors.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

End Class
