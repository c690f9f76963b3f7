
' Lists one kind of payroll record at a time in a single grid, chosen by m_MyForm, and lets the
' user add, update, delete and print entries of that kind. Load prepares the grid and calls
' UpdateScreen, which picks the matching retrieve method; the add, update, delete, print and
' double-click handlers each branch on the same m_MoForm value. Database lists are read through a
' non-tracking MyDatabaseContext, while custom reports come from a company-specific XML file. Each
' edit dialog that returns OK is followed by a reload of the grid. Row actions read the selected
' row by fixed column positions, so each retrieve method's column order is a contract with the
' handlers that read it.
Partial Class PR_ActivitiesForm
    Public m_MyForm As AME_Form
    Private Sub UpdateScreen()
        ' m_MyForm must be assigned before Load runs, because Load calls this method. A value that
        ' matches no case leaves the grid unbound, and SetRowActions then turns the row actions
        ' off.
        Select Case m_MyForm
            Case AME_Form._PR_PayType
                PayTypeRetrieveInfomation()
            Case AME_Form._PR_PreTaxDed
                PreTaxDedRetrieveInfomation()
            Case AME_Form._PR_MiscDed
                MiscDedRetrieveInfomation()
            Case AME_Form._PR_Employees
                EmployeeRetrieveInfomation()
            Case AME_Form._PR_CustomReport
                CustomReportRetriveInfomation()
            Case AME_Form._PR_TaxDepositPayee
                TaxDepositPayeeRetriveInfomation()
        End Select
        SetRowActions()

    End Sub
    ''' <summary>
    ''' Delete, Update and Print act on a listed row, so they are on only while the list has one.
    ''' </summary>
    Private Sub SetRowActions()
        ' The count includes the header row, so more than 1 means at least one data row. For
        ' example, Rows.Count = 1 on an empty list takes the Else branch.
        If C1FlexGrid1.Rows.Count > 1 Then
            ActDelete.Enabled = True
            ActUpdate.Enabled = True
            ActPrint.Enabled = True
        Else
            ActOpen.Enabled = False
            ActDelete.Enabled = False
            ActUpdate.Enabled = False
            ActPrint.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The query has ObjectTrackingEnabled off, so it is read-only. Binding the grid runs it with
    ''' Id in column 1, which is hidden but read by DeleteTaxDepositPayee and UpdateTaxDepositPayee,
    ''' and the name in column 2. Column 0 is the fixed row-number column.
    ''' </summary>
    Private Sub TaxDepositPayeeRetriveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim MyInfo = From objInfo In db.PR_TaxDepositPayeeInformation Order By objInfo.Id Select objInfo.Id, objInfo.PayeeName
            C1FlexGrid1.DataSource = MyInfo

            C1FlexGrid1.Cols(2).Caption = "Name"
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Catch ex As Exception
            ' On failure the grid is unbound instead of keeping the rows of an earlier load, and
            ' the message is shown.
            C1FlexGrid1.DataSource = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    ''' <summary>
    ''' Binds Id in hidden column 1, which UpdatePayType and DeletePayType read, and the description
    ''' from the related PR_Descriptions row in column 2. An exception is swallowed, so the grid
    ''' keeps whatever it showed before.
    ''' </summary>
    Private Sub PayTypeRetrieveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim MyInfo = From objInfo In db.PR_PayType Order By objInfo.Id Select objInfo.Id, objInfo.PR_Descriptions.Description
            C1FlexGrid1.DataSource = MyInfo

            C1FlexGrid1.Cols(2).Caption = "Pay Type Description"
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Works like PayTypeRetrieveInfomation but reads PR_PreTaxDeduction; hidden column 1 holds the
    ''' Id used by UpdatePreTaxType and DeletePreTaxType.
    ''' </summary>
    Private Sub PreTaxDedRetrieveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim MyInfo = From objInfo In db.PR_PreTaxDeduction Order By objInfo.Id Select objInfo.Id, objInfo.PR_Descriptions.Description
            C1FlexGrid1.DataSource = MyInfo

            C1FlexGrid1.Cols(2).Caption = "PreTax Deduction Description"
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Catch ex As Exception
        End Try
    End Sub
    Private Sub MiscDedRetrieveInfomation()
        Try
            ' Runs before the query and inside the same Try, so if it throws, the list is not
            ' reloaded and the grid keeps its previous rows.
            FixedDescriptionForMiscDeduction()
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim MyInfo = From objInfo In db.PR_MiscDeduction Order By objInfo.Id Select objInfo.Id, objInfo.PR_Descriptions.Description
            C1FlexGrid1.DataSource = MyInfo

            C1FlexGrid1.Cols(2).Caption = "Misc. Deduction Description"
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Catch ex As Exception
        End Try
    End Sub

    Private Sub EmployeeRetrieveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            ' Column order matters: 1 EmpID, 2 LName, 3 FName, 4 Id (hidden), 5 DateOfTermination.
            ' UpdateEmployee and DeleteEmployee read columns 1 to 4 by position.
            Dim MyInfo = From objInfo In db.PR_EmployeeInfo Select objInfo.EmpID, objInfo.LName, objInfo.FName, objInfo.Id, objInfo.DateOfTermination

            ' Sorting by length first and then by text puts numeric-looking IDs in number order.
            ' For example, "10", "9" and "100" become "9", "10", "100", where a plain text sort
            ' would give "10", "100", "9".
            C1FlexGrid1.DataSource = MyInfo.OrderBy(Function(p) p.EmpID.Length).ThenBy(Function(p) p.EmpID)

            C1FlexGrid1.Cols(1).Caption = "Employee ID"
            C1FlexGrid1.Cols(2).Caption = "Last Name"
            C1FlexGrid1.Cols(3).Caption = "First Name"
            C1FlexGrid1.Cols(4).Caption = "ID"
            C1FlexGrid1.Cols(4).Visible = False
            C1FlexGrid1.Cols(5).Caption = "Date Of Termination"
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Catch ex As Exception
            C1FlexGrid1.DataSource = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActClose.Click
        Me.Close()
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' Print stays disabled on an empty list, so C1FlexGrid1.Row points at a data row here. The
        ' hidden columns carry the selected report's ID (5), orientation (2), employee info (3)
        ' and body info (4), with its name from column 1.
        If (m_MyForm = AME_Form._PR_CustomReport) Then
            Dim MyReportDesign As New PR_CustomReport
            MyReportDesign.g_CustomReportID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 5).ToString
            MyReportDesign.g_CustomReportName = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
            MyReportDesign.g_CustomReportOrientation = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 2).ToString
            MyReportDesign.g_CustomEmployeeInfo = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 3).ToString
            MyReportDesign.g_CustomBodyInfo = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 4).ToString
            If MyReportDesign.ShowDialog = DialogResult.OK Then


            End If
            MyReportDesign.Dispose()
        Else
            ' g_ReportIndex is a shared global that is set after F is constructed but before
            ' ShowDialog. For employees the grid itself is also handed over as fgTemp1.
            Dim F As New PR_ReportC1PrintDocument

            Select Case (m_MyForm)
                Case AME_Form._PR_PayType
                    g_ReportIndex = ReportIndex._PayType
                Case AME_Form._PR_PreTaxDed
                    g_ReportIndex = ReportIndex._PreTaxDeduction
                Case AME_Form._PR_MiscDed
                    g_ReportIndex = ReportIndex._MiscDeduction
                Case AME_Form._PR_Employees
                    F.fgTemp1 = C1FlexGrid1
                    g_ReportIndex = ReportIndex._EmployeeListing
                Case AME_Form._PR_TaxDepositPayee
                    g_ReportIndex = ReportIndex._TaxDepositPayee
            End Select
            If F.ShowDialog = DialogResult.OK Then

            End If
            F.Dispose()
        End If
    End Sub

    Private Sub ActAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActAdd.Click
        Select Case m_MyForm
            Case AME_Form._PR_PayType
                AddNewPayType()
            Case AME_Form._PR_PreTaxDed
                AddNewPreTaxDed()
            Case AME_Form._PR_MiscDed
                AddNewMiscDed()
            Case AME_Form._PR_Employees
                AddNewEmployee()
            Case AME_Form._PR_CustomReport
                AddNewCustomReport()
            Case AME_Form._PR_TaxDepositPayee
                AddNewTaxDepositPayee()
        End Select
        ' A first record added to a list opened empty enables what UpdateScreen left off.
        SetRowActions()
    End Sub
    Private Sub AddNewTaxDepositPayee()
        Dim objForm As New PR_AddNewTaxDepositPayee
        objForm.Text = "PR Module - Add New Tax Deposit Payee"
        If objForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            TaxDepositPayeeRetriveInfomation()
        End If
    End Sub
    Private Sub AddNewCustomReport()
        ' The ID is computed from the grid as it stands before the dialog opens, and the dialog
        ' receives it together with the _Add status.
        Dim strNewID As String = GetLastCustomReportID()
        Dim cForm As New PR_CustomSettings
        cForm.g_CustomReportID = strNewID
        cForm.g_ReportStatus = AME_Status._Add
        If cForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CustomReportRetriveInfomation()
        End If
    End Sub
    Private Function GetLastCustomReportID() As String
        Dim strID = "1"
        ' Reads the ID column (5) of the last grid row, which is the last row of the XML file, and
        ' adds 1. For example, a last ID of "7" gives "8". An empty list gives "1", and a
        ' non-numeric cell makes Val return 0, which also gives "1".
        If C1FlexGrid1.Rows.Count > 1 Then
            strID = (Val(C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Rows.Count - 1, 5).ToString) + 1).ToString
        End If
        Return strID
    End Function
    Private Sub AddNewPayType()
        Try
            Dim ObjForm As New PR_TypeActivities
            ObjForm.Text = "PR Module - Add New PayType"
            ObjForm.m_MyTypeCode = AME_PR_Types._PayType
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                PayTypeRetrieveInfomation()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub AddNewPreTaxDed()
        Try
            Dim ObjForm As New PR_TypeActivities
            ObjForm.Text = "PR Module - Add New PreTax Deduction"
            ObjForm.m_MyTypeCode = AME_PR_Types._PreTaxDeduction
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                PreTaxDedRetrieveInfomation()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub AddNewMiscDed()
        Try
            Dim ObjForm As New PR_PrintBlankCheck
            ObjForm.m_MyForm = AME_Form._PR_MiscDed
            ObjForm.Text = "PR Module - Add New Misc. Deduction"
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                MiscDedRetrieveInfomation()
                ' Resets this form's own DialogResult after the reload, so a modal instance is not
                ' closed by it.
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub AddNewEmployee()
        Try
            Dim MyForm As New PR_Employee
            ' g_strEmployeeID is the shared global that carries the employee Id to the PR_Employee
            ' dialog. It is cleared here for an add and set from the hidden column 4 in
            ' UpdateEmployee.
            g_strEmployeeID = Nothing
            If MyForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                EmployeeRetrieveInfomation()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UpdateEmployee()
        Try
            Dim ObjForm As New PR_Employee
            ' The caption is built from the selected row as last name, first name and employee ID
            ' (columns 2, 3 and 1).
            ObjForm.Text = "PR Module - " & C1FlexGrid1(C1FlexGrid1.Row, 2).ToString & " " & C1FlexGrid1(C1FlexGrid1.Row, 3).ToString & " " & C1FlexGrid1(C1FlexGrid1.Row, 1).ToString & " > Details"
            g_strEmployeeID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 4).ToString
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                EmployeeRetrieveInfomation()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UpdatePayType()
        Try
            Dim ObjForm As New PR_TypeActivities
            ObjForm.m_MyTypeCode = AME_PR_Types._PayType
            ObjForm.m_MyTypeID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
            ObjForm.Text = "PR Module - Update PayType"
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                PayTypeRetrieveInfomation()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UpdatePreTaxType()
        Try
            Dim ObjForm As New PR_TypeActivities
            ObjForm.m_MyTypeCode = AME_PR_Types._PreTaxDeduction
            ObjForm.m_MyTypeID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
            ObjForm.Text = "PR Module - Update PreTax Deduction"
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                PreTaxDedRetrieveInfomation()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UpdateMiscDeduction()
        Try
            Dim ObjForm As New PR_PrintBlankCheck
            ObjForm.m_MyForm = AME_Form._PR_MiscDed
            ObjForm.m_MyDefaultID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
            ObjForm.m_MyName = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 2).ToString
            ObjForm.Text = "PR Module - Update Misc. Deductions"
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                MiscDedRetrieveInfomation()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DeleteEmployee()
        Try
            Dim MyEmployee As PR_EmployeeInfo
            Dim MyDB As New MyDatabaseContext(g_strConnectionString)
            ' The key is the hidden Id in column 4, not the visible EmpID. The same value is
            ' matched against IdEmployee in the check register and W-2 state/local tables.
            Dim strOtherString As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 4).ToString
            MyEmployee = MyDB.PR_EmployeeInfo.Where(Function(p) p.Id = strOtherString).SingleOrDefault

            Dim MyCheckRegisters = (From objCheckRegisters In MyDB.Main_CheckRegister
                               Where objCheckRegisters.IdEmployee = strOtherString).ToList
            ' An employee with any check register row is never deleted; only the message is shown.
            ' Otherwise, dependent rows are removed group by group before the employee row itself.
            If MyCheckRegisters.Count = 0 Then

                Dim lngEmployeeId As Long
                Dim MyDirectDeposit As New PR_DirectDepositInfo
                For Each MyDirectDeposit In MyEmployee.PR_DirectDepositInfo
                    MyDB.PR_DirectDepositInfo.DeleteOnSubmit(MyDirectDeposit)
                Next
                ' Each group is submitted separately, so an exception partway through leaves the
                ' groups before it already deleted, and the Finally block still reloads the list.
                MyDB.SubmitChanges()

                Dim MyEmployeeMiscDefault As New PR_EmployeeMiscDefault
                For Each MyEmployeeMiscDefault In MyEmployee.PR_EmployeeMiscDefault
                    MyDB.PR_EmployeeMiscDefault.DeleteOnSubmit(MyEmployeeMiscDefault)
                Next
                MyDB.SubmitChanges()

                Dim MyEmployeePayDefault As New PR_EmployeePayDefault
                For Each MyEmployeePayDefault In MyEmployee.PR_EmployeePayDefault
                    MyDB.PR_EmployeePayDefault.DeleteOnSubmit(MyEmployeePayDefault)
                Next
                MyDB.SubmitChanges()

                Dim MyEmployeePreTaxDefault As New PR_EmployeePreTaxDefault
                For Each MyEmployeePreTaxDefault In MyEmployee.PR_EmployeePreTaxDefault
                    MyDB.PR_EmployeePreTaxDefault.DeleteOnSubmit(MyEmployeePreTaxDefault)
                Next
                MyDB.SubmitChanges()

                'Delete employee state/local info if exists
                Dim MyW2StateLocalAdditional = From O In MyDB.PR_W2LocalAndStateAdditionalInfo
                                            Where O.IdEmployee = strOtherString
                                            Select O
                For Each MyRecord In MyW2StateLocalAdditional
                    MyDB.PR_W2LocalAndStateAdditionalInfo.DeleteOnSubmit(MyRecord)
                Next
                MyDB.SubmitChanges()

                Dim MyW2Information As New PR_W2Information
                For Each MyW2Information In MyEmployee.PR_W2Information
                    MyDB.PR_W2Information.DeleteOnSubmit(MyW2Information)
                Next
                MyDB.SubmitChanges()

                Dim MyVacationAndSick As New PR_VacationAndSick
                For Each MyVacationAndSick In MyEmployee.PR_VacationAndSick
                    MyDB.PR_VacationAndSick.DeleteOnSubmit(MyVacationAndSick)
                Next
                MyDB.SubmitChanges()

                Dim MyToDeleteAddressInfo As Main_AddressInfo
                ' The address Id is taken from the employee before that row is deleted. The
                ' address is then looked up by it and removed only if it exists.
                lngEmployeeId = MyEmployee.IdAddress
                MyDB.PR_EmployeeInfo.DeleteOnSubmit(MyEmployee)
                MyDB.SubmitChanges()

                'Delete employee address if exists
                MyToDeleteAddressInfo = MyDB.Main_AddressInfo.Where(Function(p) p.Id = lngEmployeeId).FirstOrDefault()
                If Not IsNothing(MyToDeleteAddressInfo) Then
                    MyDB.Main_AddressInfo.DeleteOnSubmit(MyToDeleteAddressInfo)
                    MyDB.SubmitChanges()
                End If
            Else
                ' Appending "" turns a Nothing EmpID into an empty string for the message.
                Dim strText As String = MyEmployee.EmpID & ""
                AMEMessageBoxShow(0, "Employee " & strText & " has history of Check Register and cannot be deleted.")
            End If

        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        Finally
            ' Runs on every path, whether the delete succeeds, is refused or fails, so the grid
            ' always reflects the database afterward.
            EmployeeRetrieveInfomation()
        End Try

    End Sub
    Private Sub DeletePayType()
        Dim strMessage As String = "Pay Type Information cannot be deleted."
        Dim AblilityToDelete As Boolean = False
        Dim MyDB As New MyDatabaseContext(g_strConnectionString)
        Dim strOtherString As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        Dim MyResultForm As DialogResult
        ' The Id text is compared as a number, so a row with Id 7 or 12 is refused outright, while
        ' 13 goes on to the usage check.
        If strOtherString <= 12 Then
            MyResultForm = MessageBox.Show(strMessage, g_MSGText, MessageBoxButtons.OK, MessageBoxIcon.Question)
        Else
            Dim MyPayType As PR_PayType
            Dim lngPayTypeDescriptionID As String = String.Empty
            Try
                ' First throws when no row matches; the Catch below then shows the exception text.
                MyPayType = MyDB.PR_PayType.Where(Function(p) p.Id = strOtherString).First
                If Not MyPayType Is Nothing Then
                    lngPayTypeDescriptionID = MyPayType.IdDescription
                    'Check for Pay Type information
                    Dim MyPayInfo = (From objPayInfo In MyDB.PR_PayInformation
                                    Where objPayInfo.IdDescription = lngPayTypeDescriptionID And objPayInfo.PayType).AsQueryable
                    ' A pay type is in use when any PR_PayInformation row has its description Id
                    ' with the PayType flag set. Only an unused one is deleted.
                    If MyPayInfo.Count > 0 Then
                        AblilityToDelete = False
                    Else
                        AblilityToDelete = True
                    End If

                    If AblilityToDelete = True Then
                        ' The type row is submitted first and its PR_Descriptions row after it, in
                        ' two separate submits.
                        MyDB.PR_PayType.DeleteOnSubmit(MyPayType)
                        MyDB.SubmitChanges()

                        Dim MyDescriptions As PR_Descriptions = MyDB.PR_Descriptions.Where(Function(p) p.Id = lngPayTypeDescriptionID).First
                        MyDB.PR_Descriptions.DeleteOnSubmit(MyDescriptions)
                        MyDB.SubmitChanges()

                        Call PayTypeRetrieveInfomation()
                    Else
                        MyResultForm = MessageBox.Show(strMessage, g_MSGText, MessageBoxButtons.OK, MessageBoxIcon.Question)
                    End If

                End If
            Catch ex As Exception
                MsgBox("Exception: 3.5107 - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' A pre-tax deduction is deletable only if no PR_PayInformation row with PayType off and no
    ''' PR_DeductionInformation row uses its description Id. When it is deletable, the deduction and
    ''' then its description are removed, and the list is reloaded.
    ''' </summary>
    Private Sub DeletePreTaxType()
        Dim MyDB As New MyDatabaseContext(g_strConnectionString)
        Dim strOtherString As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        Dim lngPayTypeDescriptionID As String = String.Empty
        Dim strMessage As String = "Pre-Tax Deduction Information cannot be deleted."
        Dim MyResultForm As DialogResult
        Dim AblilityToDelete As Boolean = False
        Try
            Dim MyPreTaxDeduction As PR_PreTaxDeduction = MyDB.PR_PreTaxDeduction.Where(Function(p) p.Id = strOtherString).First
            If Not MyPreTaxDeduction Is Nothing Then
                lngPayTypeDescriptionID = MyPreTaxDeduction.IdDescription

                'Check for Pay Type information
                Dim MyPayInfo = (From objPayInfo In MyDB.PR_PayInformation
                                Where objPayInfo.IdDescription = lngPayTypeDescriptionID And
                                   Not objPayInfo.PayType).AsQueryable

                If MyPayInfo.Count > 0 Then
                    AblilityToDelete = False
                Else
                    'Check for Ability Employee Pay Code
                    Dim MyDeductionCodes = (From objDedCodes In MyDB.PR_DeductionInformation
                                    Where objDedCodes.IdDescription = lngPayTypeDescriptionID).AsQueryable
                    If MyDeductionCodes.Count > 0 Then
                        AblilityToDelete = False
                    Else
                        AblilityToDelete = True
                    End If
                End If

                If AblilityToDelete = True Then

                    MyDB.PR_PreTaxDeduction.DeleteOnSubmit(MyPreTaxDeduction)
                    MyDB.SubmitChanges()

                    Dim MyDescriptions As PR_Descriptions = MyDB.PR_Descriptions.Where(Function(p) p.Id = lngPayTypeDescriptionID).First
                    MyDB.PR_Descriptions.DeleteOnSubmit(MyDescriptions)
                    MyDB.SubmitChanges()

                    PreTaxDedRetrieveInfomation()
                Else
                    MyResultForm = MessageBox.Show(strMessage, g_MSGText, MessageBoxButtons.OK, MessageBoxIcon.Question)
                End If

            End If
        Catch ex As Exception
            MsgBox("Exception: 3.5108 - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' A misc. deduction is checked only against PR_DeductionInformation. An unused one is removed
    ''' together with its description row, in that order.
    ''' </summary>
    Private Sub DeleteMiscDed()
        Dim MyDB As New MyDatabaseContext(g_strConnectionString)
        Dim strOtherString As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        Dim lngPayTypeDescriptionID As String = String.Empty
        Dim strMessage As String = "Misc. Deduction Code cannot be deleted."
        Dim MyResultForm As DialogResult
        Dim AblilityToDelete As Boolean = False
        Try
            Dim MyMiscDeduction As PR_MiscDeduction = MyDB.PR_MiscDeduction.Where(Function(p) p.Id = strOtherString).First
            If Not MyMiscDeduction Is Nothing Then
                lngPayTypeDescriptionID = MyMiscDeduction.IdDescription

                'Check for Ability Employee Pay Code
                Dim MyDeductionCodes = (From objDedCodes In MyDB.PR_DeductionInformation
                                Where objDedCodes.IdDescription = lngPayTypeDescriptionID).AsQueryable
                If MyDeductionCodes.Count > 0 Then
                    AblilityToDelete = False
                Else
                    AblilityToDelete = True
                End If

                If AblilityToDelete = True Then

                    MyDB.PR_MiscDeduction.DeleteOnSubmit(MyMiscDeduction)
                    MyDB.SubmitChanges()

                    Dim MyDescriptions As PR_Descriptions = MyDB.PR_Descriptions.Where(Function(p) p.Id = lngPayTypeDescriptionID).First
                    MyDB.PR_Descriptions.DeleteOnSubmit(MyDescriptions)
                    MyDB.SubmitChanges()

                    MiscDedRetrieveInfomation()
                Else
                    MyResultForm = MessageBox.Show(strMessage, g_MSGText, MessageBoxButtons.OK, MessageBoxIcon.Question)
                End If
            End If

        Catch ex As Exception
            MsgBox("Exception: 3.5109 - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' This path has no usage check: the matching payee row is deleted and the list reloaded. A
    ''' missing Id makes First throw, and the Catch shows the message.
    ''' </summary>
    Private Sub DeleteTaxDepositPayee()
        Dim MyDB As New MyDatabaseContext(g_strConnectionString)
        Dim strOtherString As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        Try
            Dim MyToDeleteTaxDepositPayeeInfo As PR_TaxDepositPayeeInformation = MyDB.PR_TaxDepositPayeeInformation.Where(Function(p) p.Id = strOtherString).First
            If MyToDeleteTaxDepositPayeeInfo IsNot Nothing Then

                MyDB.PR_TaxDepositPayeeInformation.DeleteOnSubmit(MyToDeleteTaxDepositPayeeInfo)
                MyDB.SubmitChanges()

            End If

            TaxDepositPayeeRetriveInfomation()

        Catch ex As Exception
            MsgBox("Exception: 3.5605 - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    Private Sub ActDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActDelete.Click
        Dim ErrorMSG As New ErrorForm
        ErrorMSG.g_blnFlagYes = True
        ErrorMSG.g_strTextMSG = "Do you want to delete the selected record?"
        ' Deletion needs two Yes answers in a row; the second prompt uses a new ErrorForm
        ' instance.
        If ErrorMSG.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            ErrorMSG = New ErrorForm
            ErrorMSG.g_strTextMSG = "Are you sure?"
            ErrorMSG.g_blnFlagYes = True
            If ErrorMSG.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                Select Case (m_MyForm)
                    Case AME_Form._PR_PayType
                        DeletePayType()
                    Case AME_Form._PR_Employees
                        DeleteEmployee()
                    Case AME_Form._PR_PreTaxDed
                        DeletePreTaxType()
                    Case AME_Form._PR_MiscDed
                        DeleteMiscDed()
                    Case AME_Form._PR_TaxDepositPayee
                        DeleteTaxDepositPayee()
                    Case AME_Form._PR_CustomReport
                        ' Column 5 holds the report ID from the XML table. The list is reread
                        ' after the call whatever its outcome.
                        Dim lngCustomReportID As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 5).ToString
                        DeleteCustomReport(lngCustomReportID)
                        Call CustomReportRetriveInfomation()
                End Select
            End If
        End If
    End Sub

    Private Sub C1FlexGrid1_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid1.OwnerDrawCell
        ' Replaces the text of the last fixed column with a 1-based row number for data rows. For
        ' example, with one fixed row, grid row 1 shows "1" and row 5 shows "5".
        If e.Row >= C1FlexGrid1.Rows.Fixed And e.Col = C1FlexGrid1.Cols.Fixed - 1 Then
            Dim i As Integer = e.Row - C1FlexGrid1.Rows.Fixed + 1
            e.Text = i.ToString()
        End If

    End Sub
    ''' <summary>
    ''' Passes the selected row's five XML fields to the settings dialog with _Update status. The
    ''' caller rereads the XML afterward, so the dialog's result is not checked here.
    ''' </summary>
    Private Sub UpdateCustomReport()
        Dim MyReportDesign As New PR_CustomSettings
        MyReportDesign.g_CustomReportID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 5).ToString
        MyReportDesign.g_CustomReportName = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        MyReportDesign.g_CustomReportOrientation = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 2).ToString
        MyReportDesign.g_CustomEmployeeInfo = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 3).ToString
        MyReportDesign.g_CustomBodyInfo = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 4).ToString
        MyReportDesign.g_ReportStatus = AME_Status._Update

        If MyReportDesign.ShowDialog = DialogResult.OK Then

        End If
    End Sub
    Private Sub UpdateTaxDepositPayee()
        Dim ObjForm As New PR_AddNewTaxDepositPayee
        ' Only the hidden Id from column 1 is passed; the dialog gets no other field of the row.
        ObjForm.m_TaxDepositPayeeID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            TaxDepositPayeeRetriveInfomation()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch as a double-click on the grid; Update is disabled while the list has
    ''' no data rows.
    ''' </summary>
    Private Sub ActUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActUpdate.Click
        Select Case m_MyForm
            Case AME_Form._PR_PayType
                UpdatePayType()
            Case AME_Form._PR_PreTaxDed
                UpdatePreTaxType()
            Case AME_Form._PR_MiscDed
                UpdateMiscDeduction()
            Case AME_Form._PR_Employees
                UpdateEmployee()
            Case AME_Form._PR_TaxDepositPayee
                UpdateTaxDepositPayee()
            Case AME_Form._PR_CustomReport
                UpdateCustomReport()
                Call CustomReportRetriveInfomation()
        End Select
    End Sub

    Private Sub ActivitiesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Makes the row-number column as wide as the header row is tall.
        C1FlexGrid1.Cols(0).Width = C1FlexGrid1.Rows(0).HeightDisplay
        C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        C1FlexGrid1.ShowCursor = True
        C1FlexGrid1.AllowAddNew = C1FlexGrid1.AllowDelete
        ' Runs last so the grid settings above are in place before data is bound.
        Call UpdateScreen()
    End Sub

    Private Sub CustomReportRetriveInfomation()
        ' The file name is the database path plus the company ID plus "_r.xml". When the file is
        ' absent, nothing is rebound and the grid keeps its current contents.
        Dim xmlFilePath = g_strDatabasePath & g_strMyCompanyID & "_r.xml"

        If IO.File.Exists(xmlFilePath) Then
            C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)

            Dim settings As New System.Xml.XmlReaderSettings

            Dim reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(xmlFilePath, settings)
            Dim ds As New DataSet
            ds.ReadXml(reader)

            ' The first table's columns map to grid columns 1 to 5: name, orientation, employee
            ' info, body info and ID. Only the name is left visible, and the other four are read
            ' back by position elsewhere.
            C1FlexGrid1.DataSource = ds.Tables(0)
            C1FlexGrid1.Cols(1).Caption = "Custom Report Name"
            C1FlexGrid1.Cols(2).Visible = False
            C1FlexGrid1.Cols(3).Visible = False
            C1FlexGrid1.Cols(4).Visible = False
            C1FlexGrid1.Cols(5).Visible = False
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
            ' The reader is closed only after binding, and only when no exception occurs before
            ' this point.
            reader.Close()

        End If
    End Sub
    ''' <summary>
    ''' Double-clicking acts like Update, but the handler runs even when the list is empty, and it
    ''' then reads whatever C1FlexGrid1.Row points to.
    ''' </summary>
    Private Sub C1FlexGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.DoubleClick
        Select Case m_MyForm
            Case AME_Form._PR_PayType
                UpdatePayType()
            Case AME_Form._PR_PreTaxDed
                UpdatePreTaxType()
            Case AME_Form._PR_MiscDed
                UpdateMiscDeduction()
            Case AME_Form._PR_Employees
                UpdateEmployee()
            Case AME_Form._PR_TaxDepositPayee
                UpdateTaxDepositPayee()
            Case AME_Form._PR_CustomReport
                UpdateCustomReport()
                Call CustomReportRetriveInfomation()
        End Select
    End Sub

End Class
