' Saves a new employee from this form: an address entity and an employee entity are filled from
' the controls, queued on one LINQ to SQL context and written by a single SubmitChanges. The Try
' block only builds and queues; bUpdate turns True at its last step, and the Finally block submits
' only in that case, so an exception partway through saves nothing. After a successful submit, the
' Id of the saved employee row drives the follow-up updates (ID, vacation and sick, pay types,
' deductions, direct deposit), and then the form closes. A failure while building or submitting
' shows a message box and leaves the form open.
Imports System.Data.SqlClient
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports WELSANOR

Partial Class PR_Employee
   Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "SaveNewEmployeeInfo"
   Private Sub AddNewEmployee()
      If MaskedTextBox1.Text = "" Then
         AMEMessageBoxShow(34, "")
      End If

      Dim bUpdate As Boolean
      Dim nullableBool As Boolean?
      Dim nullableLong1 As Long?
      Dim nullableDateTime As Date?
      'Insert
      Dim addid As Long
      Dim empID As Long
      Dim strFlag As String
      Dim acc As PR_EmployeeInfo
      Dim newEmp As PR_EmployeeInfo = Nothing

      bUpdate = False

      ' Both ids are asked for before any insert; empID is set again from the saved row below.
      addid = GetNextIdentityNumber("Main_AddressInfo")
      empID = GetNextIdentityNumber("PR_EmployeeInfo")

      ' One context holds both inserts, so the address and the employee go to the database in the
      ' same SubmitChanges call.
      Dim db As New MyDatabaseContext(Utility.g_strConnectionString)

      Try

         'Insert address.
         Dim newAddress As New Main_AddressInfo With _
          {
             .ContactPerson = ""
         }
         With newAddress
            .Address1 = TextBox5.Text + ""
            .Address2 = TextBox6.Text + ""
            .City = TextBox7.Text + ""
            ' If no state is selected, SelectedItem is Nothing and this line throws; the Catch
            ' shows the message and nothing is submitted.
            .State = ComboBox1.SelectedItem.ToString.ToUpper + ""
            .Zip = MaskedTextBox2.Text + ""
            .Phone = MaskedTextBox3.Text + ""
            .Email = TextBox9.Text + ""
         End With
         db.Main_AddressInfo.InsertOnSubmit(newAddress)

         strFlag = ""

         newEmp = New PR_EmployeeInfo With _
          {
             .Id = empID,
             .EmpID = TextBox1.Text + "",
             .Main_AddressInfo = newAddress,
             .FName = TextBox2.Text + "",
             .MInitial = TextBox3.Text + "",
             .LName = TextBox4.Text + "",
             .SpecialEmpType = IIf(CheckBox22.Checked = True, True, False),
             .BoxW4Step2 = IIf(CheckBox30.Checked = True, True, False),
             .EIC = IIf(CheckBox1.Checked = True, True, False),
             .FWT = IIf(CheckBox2.Checked = True, True, False),
             .FICA = IIf(CheckBox3.Checked = True, True, False),
             .MED = IIf(CheckBox4.Checked = True, True, False),
             .XFWT = IIf(CheckBox5.Checked = True, True, False),
             .XSWT = IIf(CheckBox6.Checked = True, True, False),
             .FUTA = IIf(CheckBox7.Checked = True, True, False),
             .SWT = IIf(CheckBox8.Checked = True, True, False),
             .SDI = IIf(CheckBox9.Checked = True, True, False),
             .SUI = IIf(CheckBox10.Checked = True, True, False),
             .Local = IIf(CheckBox11.Checked = True, True, False),
             .OLocal = IIf(CheckBox12.Checked = True, True, False),
             .FML = IIf(CheckBox31.Checked = True, True, False),
             .WC = IIf(CheckBox13.Checked = True, True, False),
             .XLocal = IIf(CheckBox14.Checked = True, True, False),
             .XOLocal = IIf(CheckBox15.Checked = True, True, False),
             .FWTValue = Val(TextBox11.Text + ""),
             .SWTValue = Val(TextBox12.Text + ""),
             .WCRate = Val(TextBox13.Text + ""),
             .W2_1 = IIf(CheckBox16.Checked = True, True, False),
             .W2_2 = IIf(CheckBox17.Checked = True, True, False),
             .W2_3 = IIf(CheckBox18.Checked = True, True, False),
             .Male = RadioButton1.Checked,
             .Memo = TextBox15.Text + "",
             .ExemptTipCredit = IIf(CheckBox19.Checked = True, True, False)
         }
         ' acc and newEmp refer to the same entity, so every assignment through acc below lands on
         ' the object that is queued at the end.
         acc = newEmp


         Dim enc As New MainSecurityManager
         ' The SSN column receives whatever StringEncrypt returns for the masked text, not the
         ' text itself.
         acc.SSN = enc.StringEncrypt(MaskedTextBox1.Text, g_MSGText)
         ' For employee type index 3, the 1099 box defaults to "1099" when no box number is
         ' chosen.
         If ComboBox2.SelectedIndex = 3 Then
            If IsNothing(cmbBoxNumber.SelectedItem) Then
               acc.BoxFor1099 = "1099"
            Else
               acc.BoxFor1099 = cmbBoxNumber.SelectedItem.ToString.ToUpper
            End If
         End If

         ' The alternate account is copied only when the grid cell holds a non-zero value;
         ' otherwise the property keeps its default.
         If IsNothing(C1FlexGrid3.Item(0, 1)) = False AndAlso C1FlexGrid3.Item(0, 1) <> 0 Then
            acc.AlternateAccount = C1FlexGrid3.Item(0, 1)
         End If

         acc.FedExempt = Val(TextBox20.Text + "")
         acc.StateExempt = Val(TextBox21.Text + "")
         ' Combo positions are stored as Short codes, so reordering a combo's items changes what
         ' stored values mean; no selection gives -1.
         acc.EmpType = CShort(ComboBox2.SelectedIndex)
         acc.PayPeriod = CShort(ComboBox3.SelectedIndex)
         acc.FederalMaritalStatus = CShort(ComboBox16.SelectedIndex)
         acc.StateMaritalStatus = CShort(ComboBox4.SelectedIndex)
         acc.FWTType = CShort(ComboBox5.SelectedIndex)
         acc.FWTFixedAmount = CShort(ComboBox6.SelectedIndex)
         acc.SWTType = CShort(ComboBox8.SelectedIndex)
         acc.SWTFixedAmount = CShort(ComboBox7.SelectedIndex)
         acc.[Class] = CShort(ComboBox14.SelectedIndex)
         acc.StateCode = ComboBox9.Text
         acc.StateOtherCode = ComboBox10.Text
         acc.SUICode = ComboBox11.Text
         acc.DeptID = ComboBox15.SelectedValue

         acc.Field14b_1Code = C1FlexGrid9.Item(0, 0) & ""
         acc.Field14b_2Code = C1FlexGrid10.Item(0, 0) & ""

         ' LocalID gets the grid value only when the local tax box is checked and the cell is
         ' non-blank. Otherwise it gets nullableLong1, which is never assigned and so stays
         ' Nothing.
         If CheckBox11.Checked = True AndAlso IsNothing(C1FlexGrid7.Item(0, 0)) = False AndAlso C1FlexGrid7.Item(0, 0).ToString.Trim.Length > 0 Then
            acc.LocalID = C1FlexGrid7.Item(0, 0)
         Else
            acc.LocalID = nullableLong1
         End If

         If CheckBox12.Checked = True AndAlso IsNothing(C1FlexGrid8.Item(0, 0)) = False AndAlso C1FlexGrid8.Item(0, 0).ToString.Trim.Length > 0 Then
            acc.OLocalID = C1FlexGrid8.Item(0, 0)
         Else
            acc.OLocalID = nullableLong1
         End If

         ' AddCode1 depends on the state code. For example, PA with TextBox10 "12.5x" goes through
         ' Val to 12.5 and is stored as "12.5". DE with nothing selected stores "NO NPWR". Only AL
         ' and the Else branch set AddCode2.
         Select Case ComboBox9.Text
            Case "PA", "OH", "IN", "KY"
               acc.AddCode1 = Val(TextBox10.Text + "").ToString

            Case "NJ"
               acc.AddCode1 = If(IsNothing(ComboBox17.SelectedItem) = True, "", ComboBox17.SelectedItem.ToString.ToUpper)

            Case "DE"
               acc.AddCode1 = If(IsNothing(ComboBox17.SelectedItem) = True, "NO NPWR", ComboBox17.SelectedItem.ToString.ToUpper)

            Case "CA"
               acc.AddCode1 = If(IsNothing(ComboBox17.SelectedItem) = True, "SINGLE", ComboBox17.SelectedItem.ToString.ToUpper)

            Case "AL"
               acc.AddCode1 = TextBox10.Text + ""
               acc.AddCode2 = TextBox16.Text + ""

            Case Else
               acc.AddCode1 = ""
               acc.AddCode2 = ""
         End Select

         ' This runs after the state Select, so for NY or NV in the other-state combo its AddCode1
         ' replaces the one set above.
         Select Case ComboBox10.Text
            Case "NY"
               acc.AddCode1 = IIf(IsNothing(ComboBox12.SelectedItem) = True, "", ComboBox12.Text.ToUpper)
            Case "NV"
               ' The 1 or 0 is converted to text, so AddCode1 holds "1" or "0".
               acc.AddCode1 = IIf(CheckBox27.Checked = True, 1, 0)
         End Select

         ' A date is copied only when the editor's value renders as non-empty text; an empty
         ' editor leaves the nullable date unset.
         If (c1DateEdit1.Value.ToString.Length <> 0) Then
            acc.DateHired = c1DateEdit1.Value
         End If
         If (C1DateEdit2.Value.ToString.Length <> 0) Then
            acc.DateOfTermination = C1DateEdit2.Value
         End If
         If (C1DateEdit3.Value.ToString.Length <> 0) Then
            acc.DateOfLastRaise = C1DateEdit3.Value
         End If
         If (C1DateEdit4.Value.ToString.Length <> 0) Then
            acc.DateOfBirth = C1DateEdit4.Value
         End If
         acc.UpdateVacationAndSick = CheckBox29.Checked

         If (C1DateEdit5.Value.ToString.Length <> 0) Then
            acc.VacationStartAccrualDate = C1DateEdit5.Value
         End If
         acc.VacationAccrueType = CShort(ComboBox19.SelectedIndex)

         If (C1DateEdit6.Value.ToString.Length <> 0) Then
            acc.SickStartAccrualDate = C1DateEdit6.Value
         End If
         acc.SickAccrueType = CShort(ComboBox18.SelectedIndex)
         acc.DirectDeposit = CheckBox21.Checked

         ' One character per checkbox in a fixed order, FWT first and CheckBox22 last, giving 16
         ' characters. For example, only CheckBox2 and CheckBox22 checked gives
         ' "1000000000000001". Changing the order changes the stored value.
         strFlag = IIf(CheckBox2.Checked = True, 1, 0)
         strFlag = IIf(CheckBox3.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox7.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox4.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox8.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox9.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox10.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox11.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox12.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox13.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox1.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox5.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox6.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox14.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox15.Checked = True, strFlag & 1, strFlag & 0)
         strFlag = IIf(CheckBox22.Checked = True, strFlag & 1, strFlag & 0)

         ' The 16-character string goes to BinaryToDecimal, and the result is stored in
         ' EmployeeFlagInfo.
         acc.EmployeeFlagInfo = BinaryToDecimal(strFlag)


         acc.CreateDate = Now()

         ' Clearing acc does not drop the entity, because newEmp still holds it for the insert.
         acc = Nothing
         db.PR_EmployeeInfo.InsertOnSubmit(newEmp)

         ' Reached only when every assignment above succeeded; this is the only place that allows
         ' the submit in Finally.
         bUpdate = True

      Catch ex As Exception
         MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
      Finally
         If bUpdate = True Then
            ' A failed submit is reported here; the follow-up updates and Close are then skipped.
            Try
               db.SubmitChanges()
            Catch ex As Exception
               bUpdate = False
               MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
         End If
         If bUpdate = True Then
            Dim tmpID As Integer
            ' The ids are the ones the database gave the rows (the address is linked through its
            ' entity): GetNextIdentityNumber's query is one of the hidden strings.
            empID = newEmp.Id
            ' For example, TextBox1 "12.5" passes IsNumeric but fails Integer.TryParse, so tmpID
            ' stays 0 and UpdateIDInt is skipped.
            If IsNumeric(TextBox1.Text) = True Then
               Integer.TryParse(TextBox1.Text, tmpID)
               If tmpID <> 0 Then
                  UpdateIDInt(empID, tmpID)
               End If
            End If

            ' These calls take the saved row's Id, so they must run after SubmitChanges.
            UpdateEmployeeVacationAndSickInfo(empID)
            UpdateEmployeePayTypeInfo(empID, False)
            UpdateEmployeePreTaxDeductionInfo(empID, False)
            UpdateEmployeeMiscDeductionInfo(empID, False)

            'update direct deposit table
            UpdateDirectDepositTable(empID)

            ' The form closes only after the submit and the follow-up updates have run; on any
            ' reported failure it stays open with its entries.
            Me.Close()

         End If
      End Try
   End Sub
#End Region

End Class
