' Sets up a direct-deposit ACH form when it opens and reloads a tax deposit table when date ranges
' are confirmed with Enter. On load, the form fills the state combo box and takes its default date
' from the latest non-direct-deposit check. It then fills the employees table and applies saved
' per-company options from an XML file. The state list must be filled before those options are
' applied, because the file restores the combo box's selected index.
Imports System.Data.SqlServerCe
Partial Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub GetDirectDepositSetupInformation()
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "PRDirectDeposit.xml") Then
            Dim doc = System.Xml.Linq.XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "PRDirectDeposit.xml")
            Dim result As IEnumerable(Of System.Xml.Linq.XElement) = _
                From xml2 In doc...<DirectDeposit>
            For Each item As System.Xml.Linq.XElement In result
                ' Only the exact text "Yes" gives True; any other value, or a missing element,
                ' gives False. If the file holds several DirectDeposit elements, the last one's
                ' values win.
                blnField1 = IIf(item.<Field1>.Value = "Yes", True, False)
                blnField2 = IIf(item.<Field2>.Value = "Yes", True, False)
                blnField3 = IIf(item.<Field3>.Value = "Yes", True, False)
                blnField4 = IIf(item.<Field4>.Value = "Yes", True, False)
                blnField5 = IIf(item.<Field5>.Value = "Yes", True, False)
                blnField6 = IIf(item.<Field6>.Value = "Yes", True, False)
                blnField7 = IIf(item.<Field7>.Value = "Yes", True, False)
                blnField8 = IIf(item.<Field8>.Value = "Yes", True, False)

                ' Field9 is converted implicitly to an index, so it must fall within the items
                ' that GetListStateDeposit added.
                ComboBox1.SelectedIndex = item.<Field9>.Value
            Next
        End If
    End Sub

    Private Sub PR_DirectDepositACHFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetListStateDeposit(ComboBox1)
        c1DateEdit1.Value = GetLatsPayrollDate()
        Call FillInEmployeesTable()
        GetDirectDepositSetupInformation()
        C1DockingTab1.SlideShowPage(0)
    End Sub
    Private Function GetLatsPayrollDate() As Date
        Dim dteResult As Date = Now
        Try
            Using MyPayroll As New MyDatabaseContext(g_strConnectionString)
                MyPayroll.ObjectTrackingEnabled = False
                ' Takes the newest check date among rows that have an employee and are not direct
                ' deposit. First() throws when no row matches, so the Catch returns Now.
                Dim ResultMaxPayroll = ( _
                    From RR In MyPayroll.Main_CheckRegister _
                    Where RR.IdEmployee IsNot Nothing AndAlso RR.PrDirectDeposit = False _
                    Order By RR.CheckDate Descending _
                    Select CheckDate = RR.CheckDate _
                    ).First()
                ' A null CheckDate on the newest row leaves the default of Now.
                If ResultMaxPayroll IsNot Nothing Then
                    dteResult = ResultMaxPayroll.Value
                End If
                Return dteResult
            End Using
        Catch ex As Exception
            Return Now
        End Try
    End Function

    Private Sub c1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then 'If Enter is pressed
            ' On Enter, a valid start date refills the table only when the end date is also valid,
            ' then moves focus on. An invalid start date is cleared instead.
            If IsDate(C1DateEdit2.Text) Then
                If IsDate(C1DateEdit3.Text) Then
                    FillInTaxDepositTable()
                End If
                System.Windows.Forms.SendKeys.Send("{TAB}")
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit3.KeyPress
        If Asc(e.KeyChar) = 13 Then 'If Enter is pressed
            If IsDate(C1DateEdit3.Text) Then
                ' The table refills only when start is not after end. For example, start 3/5 with
                ' end 3/1 does nothing, and focus stays put.
                If (IsDate(C1DateEdit2.Text) AndAlso CDate(C1DateEdit2.Text) <= CDate(C1DateEdit3.Text)) Or (C1DateEdit3.Text = C1DateEdit2.Text) Then
                    FillInTaxDepositTable()
                    System.Windows.Forms.SendKeys.Send("{TAB}")
                End If
            Else
                C1DateEdit3.Clear()
            End If
        End If
    End Sub

End Class
