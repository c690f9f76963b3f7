' Code for an employee editing form. Load fills every combo box and grid column lookup from helper
' routines, picks first entries, then loads the employee named in g_strEmployeeID or, when that is
' Nothing, prepares a blank record. The click handlers close the form or add and remove rows in
' C1FlexGrid4, whose column editors and maps Load sets up. KeyDown pages through the docking tab
' with PageUp and PageDown. State comes from globals such as g_strEmployeeID,
' g_ProgramVisualStyle, g_strDatabasePath and g_strMyCompanyID.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Ribbon

Partial Friend Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Appends an empty row at the end; its cells are edited through the pay type map in column 1,
    ''' the pay method combo in column 2 and the department map in column 5.
    ''' </summary>
    Private Sub C1Button1_Click(sender As Object, e As EventArgs) Handles C1Button1.Click
        C1FlexGrid4.Rows.Add()
    End Sub

    Private Sub C1Button2_Click(sender As Object, e As EventArgs) Handles C1Button2.Click
        ' Rows.Count includes fixed rows, so a grid left with one row is never emptied; the
        ' removed row is the cursor row C1FlexGrid4.Row.
        If C1FlexGrid4.Rows.Count > 1 Then
            C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)

        End If
    End Sub


    Private Sub PR_Employee_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim intPageIndex As Integer = C1DockingTab1.SelectedIndex

        ' PageUp moves forward and PageDown back, clamped to pages 0 through 5: PageUp on page 5
        ' or PageDown on page 0 does nothing.
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter is replaced by the keystrokes held in this resource string, sent to the
                ' focused control.
                SendKeys.Send(Resources_Messages.eText(40001))
            Case Keys.PageUp
                If intPageIndex < 5 Then
                    intPageIndex = intPageIndex + 1
                    C1DockingTab1.SlideShowPage(intPageIndex)
                End If
            Case Keys.PageDown
                If intPageIndex > 0 Then
                    intPageIndex = intPageIndex - 1
                    C1DockingTab1.SlideShowPage(intPageIndex)

                End If
        End Select
    End Sub


    Private Sub PR_Employee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle

        ' One dictionary instance is shared by column 0 of both C1FlexGrid9 and C1FlexGrid10, so
        ' both show the same mapping.
        Dim listPayType As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 0, False)

        Create_TTOC_Collection(listPayType)
        C1FlexGrid9.Cols(0).DataMap = listPayType
        C1FlexGrid10.Cols(0).DataMap = listPayType

        GetListEmploeeType(ComboBox2, False)
        GetStateList(ComboBox1)
        GetListPayPeriod(ComboBox3)
        GetListEmploeeMaritalStatus(ComboBox4)
        GetListEmploeeMaritalStatus(ComboBox16)
        GetCustomerStatesList(ComboBox9)
        GetCustomerStatesList(ComboBox10)
        GetCustomerStatesList(ComboBox11)
        GetListEmploeeClass(ComboBox14)
        GetListAmountType(ComboBox5)
        GetListFederalAdditionalAmountType(ComboBox6)

        GetListAmountType(ComboBox8)
        GetListStateAdditionalAmountType(ComboBox7)

        GetDepartmentList(ComboBox15)

        Dim objlist As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 0, False)
        GetChartOfAccountNumberListFromDB(objlist)
        C1FlexGrid3.Cols(1).DataMap = objlist

        ' These run after the lists are filled; on an empty ComboBox, SelectedIndex = 0 throws
        ' ArgumentOutOfRangeException. ComboBox5 to 8 and 15 keep no initial selection.
        ComboBox1.SelectedIndex = 0
        ComboBox9.SelectedIndex = 0
        ComboBox10.SelectedIndex = 0
        ComboBox11.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
        ComboBox14.SelectedIndex = 0

        ComboBox16.SelectedIndex = 0

        ' Untyped, so each entry of listBox1099_NEC is added to cmbBoxNumber as an Object.
        Dim objItem

        For Each objItem In listBox1099_NEC
            Me.cmbBoxNumber.Items.Add(objItem)
        Next

        ' These ComboBoxes are never placed on the form; each only serves as the in-cell editor of
        ' one grid column.
        Dim cmbPayMethod As New ComboBox
        GetListPayMethod(cmbPayMethod)
        C1FlexGrid4.Cols(2).Editor = cmbPayMethod


        Dim cmbPreTaxCalculationMethod As New ComboBox
        GetListPreTaxTypeCalculation(cmbPreTaxCalculationMethod)
        C1FlexGrid1.Cols(3).Editor = cmbPreTaxCalculationMethod

        Dim cmbMiscDeductionCalculationMethod As New ComboBox
        GetLlstMiscDedTypeCalculation(cmbMiscDeductionCalculationMethod)
        C1FlexGrid2.Cols(3).Editor = cmbMiscDeductionCalculationMethod


        ' These dictionaries pass 1 as the second constructor argument, while the earlier ones
        ' pass 0.
        Dim listPayRolType As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)

        GetPayTypeList(listPayRolType)

        C1FlexGrid4.Cols(1).DataMap = listPayRolType

        Dim listDepartment As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetDepartmentComboList(listDepartment)
        C1FlexGrid4.Cols(5).DataMap = listDepartment

        Dim listPretaxType As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetPreTaxTypeList(listPretaxType)

        C1FlexGrid1.Cols(1).DataMap = listPretaxType

        Dim listMiscType As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)

        GetMiscDeductionList(listMiscType)

        C1FlexGrid2.Cols(1).DataMap = listMiscType

        ' The current year is placed between two resource strings, so the label changes each
        ' calendar year.
        Label74.Text = Resources_Messages.eText(40002) & Now.Year.ToString & Resources_Messages.eText(40003)

        GetVacationAndSickTypeList(ComboBox19)
        ComboBox19.SelectedIndex = 0

        GetVacationAndSickTypeList(ComboBox18)
        ComboBox18.SelectedIndex = 0

        ' An ID means an existing employee is edited; otherwise a new one is prepared.
        If g_strEmployeeID IsNot Nothing Then
            RetrieveEmployeeInfomation()
        Else
            If g_blnDefaultAutoNumberingOfEmployees_Setup Then
                TextBox1.Text = GetNewEmployeeID()
            End If


            ' Saved screen settings load only if a file named from the database path, company ID
            ' and a resource suffix exists.
            If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & Resources_Messages.eText(40004)) Then
                GetScreenXMLInformation()
            End If
            c1DateEdit1.Value = Date.Today
        End If

        ' Both branches end on the first tab page.
        Me.C1DockingTab1.SlideShowPage(0)
    End Sub


End Class
