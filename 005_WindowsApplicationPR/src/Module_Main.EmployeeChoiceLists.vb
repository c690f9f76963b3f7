' Holds the fixed choice lists that the payroll screens offer, the helpers that load those lists
' into combo boxes, and two database lookups. Each GetList helper empties the box's Items and then
' adds one module-level list in order, so an item's index in the box equals its position in the
' list. Where screens store that position as a code, reordering a list changes the meaning of
' saved data. GetEmployerList instead binds the box to a query of employee records sorted by last
' name. GetStateSetupInfo reads one state tax rate for a year and a position.
Option Explicit On

Imports System.Reflection
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq.Mapping

Imports C1.Win.C1FlexGrid

Imports C1.Win.C1Command
Imports C1.C1Report


Partial Module Module_Main

    ''' <summary>
    ''' The lists are declared As Object, so the For Each loops below enumerate them through late
    ''' binding, and anything assigned here later must still be enumerable.
    ''' </summary>
    Friend listSortOrder As Object = New List(Of String)({"Employee Number", "Employee Name"})
    Friend listSortOrderCheckRegister As Object = New List(Of String)({"Check Number", "Check Date", "Employee Name"})
    ' FWTType/SWTType: 0 an amount, 1 a percent (CalculateFederalWithholding_Check).
    Friend listAmountType As Object = New List(Of String)({"Amount", "Percent"})
    ' FWTFixedAmount/SWTFixedAmount: the withholding modes 0 to 4 of the *Withholding_Check functions.
    Friend listFederalAdditionalAmountType As Object = New List(Of String)({"Regular Withholding", "Fixed Amount", "Regular Plus Additional", "Regular Plus Percent of Gross", "Percent of Gross"})
    ''' <summary>
    ''' This is a separate list from the federal one, even though the entries are the same, so
    ''' editing one list leaves the other unchanged.
    ''' </summary>
    Friend listStateAdditionalAmountType As Object = New List(Of String)({"Regular Withholding", "Fixed Amount", "Regular Plus Additional", "Regular Plus Percent of Gross", "Percent of Gross"})
    ' The pay method, pre-tax and misc. deduction calculation texts the employee screens compare
    ' their cells with when they save (PR_Employee.SaveGrids), in the order of the codes they store.
    Friend listPreTaxTypeCalculation As Object = New List(Of String)({StringResources.StringDecoder.GetString(969512), StringResources.StringDecoder.GetString(969534), StringResources.StringDecoder.GetString(969572), StringResources.StringDecoder.GetString(969614)})
    Friend listMiscDedTypeCalculation As Object = New List(Of String)({StringResources.StringDecoder.GetString(969760), StringResources.StringDecoder.GetString(969782), StringResources.StringDecoder.GetString(969800), StringResources.StringDecoder.GetString(969838), StringResources.StringDecoder.GetString(969880)})
    ''' <summary>
    ''' The entries are kept in the order of the pay method codes, so an entry's index is the code a
    ''' screen saves for it.
    ''' </summary>
    Friend listPayMethod As Object = New List(Of String)({StringResources.StringDecoder.GetString(969338), StringResources.StringDecoder.GetString(969354), StringResources.StringDecoder.GetString(969370), StringResources.StringDecoder.GetString(969394)})
    Friend listEmploeeClass As Object = New List(Of String)({"Regular", "Officer", "Part-Time", "Seasonal", "Owner"})
    ' PR_EmployeeType: 941, 942, 943 employees and 1099 contractors.
    Friend listEmploeeType As Object = New List(Of String)({"941 Employee", "942 Household Employee", "943 Agricultural Employee", "1099 Contractor"})
    ' Filing status: 1 single, 3 head of household, others married (GetNewFederalTaxRate).
    Friend listEmploeeMaritalStatus As Object = New List(Of String)({"Married", "Single", "Married Filing Separately", "Head of Household"})
    ' The pay periods GetNumberOfPayPeriodsPerYear knows, and their number in a year.
    Friend listPayPeriod As Object = New List(Of String)({"Weekly", "Bi-weekly", "Semi-monthly", "Monthly", "Quarterly", "Semi-annual", "Annually", "Daily"})
    ''' <summary>
    ''' This list runs parallel to listPayPeriod by index, so both must keep the same length and
    ''' order. For example, "Bi-weekly" at index 1 pairs with 26, and "Daily" at index 7 pairs with
    ''' 260.
    ''' </summary>
    Friend listPayPeriodInYear As Object = New List(Of Integer)({52, 26, 24, 12, 4, 2, 1, 260})
    ''' <summary>
    ''' The week counts are held as text from "1" to "5", so the selected item is a String, not a
    ''' number.
    ''' </summary>
    Friend listPayWeeks As Object = New List(Of String)({"1", "2", "3", "4", "5"})
    Friend listPreTaxType As Object = New List(Of String)({"Section 125", "401(k)", "403(b)", "457(b)", "Other"})
    Friend listPreTaxHandlingMethod As Object = New List(Of String)({"Amount", "Percent of Gross", "Percent of Net"})
    ''' <summary>
    ''' GetListPreTaxBox12Code loads these codes in this order.
    ''' </summary>
    Friend listBox12_W2 As Object = New List(Of String)({"D", "E", "F", "G", "H", "S", "AA", "BB", "DD", "EE", "W"})

#Region "Private list items"

    ''' <summary>
    ''' The box is cleared and then bound through DataSource rather than filled item by item. The
    ''' query is deferred, so it runs when the box reads its data source.
    ''' </summary>
    Friend Sub GetEmployerList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        Dim myContext = New MyDatabaseContext(g_strConnectionString)
        ' With tracking off, the context only reads rows, and nothing it returns is watched for
        ' changes to save.
        myContext.ObjectTrackingEnabled = False

        ' Rows with equal last names have no secondary sort, so their relative order is up to the
        ' database.
        Dim sp = From p In myContext.PR_EmployeeInfo
                 Order By p.LName
                 Select New sp(Of Long, String)(p.Id, p.LName)

        If sp IsNot Nothing Then
            cmbBox.DataSource = sp.AsQueryable
            ' The box shows the property value2 and returns value1 as SelectedValue. These strings
            ' must match property names on the projected objects, or binding cannot find them.
            cmbBox.DisplayMember = "value2"
            cmbBox.ValueMember = "value1"
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns the Rate of one PR_StateTaxes row for the given position and year, whose State holds
    ''' either the given text or its code. When no row matches, it returns 0, so a caller cannot
    ''' tell a missing row from a stored rate of zero.
    ''' </summary>
    Friend Function GetStateSetupInfo(ByVal intYear As Integer, ByVal strState As String, ByVal intPos As Integer) As Decimal
        Dim result As Decimal = 0
        Dim myContext = New MyDatabaseContext(g_strConnectionString)

        ' There is no Order By, so when several rows match, the database decides which one
        ' FirstOrDefault returns.
        ' The rates are kept under the state's postal code; a name asked for is read under its code too.
        Dim strCode As String = GetStateCode(strState)
        Dim preStateTaxes = myContext.PR_StateTaxes.Where(Function(x) x.PosID = intPos And (x.State = strState Or x.State = strCode) And x.Year.Equals(intYear)).FirstOrDefault

        If preStateTaxes IsNot Nothing Then
            result = CDec(preStateTaxes.Rate)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Clearing first means that calling a helper again on the same box replaces its entries
    ''' instead of adding duplicates.
    ''' </summary>
    Friend Sub GetListPayMethod(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listPayMethod
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListPayPeriod(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listPayPeriod
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListPayPeriodInYear(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        ' The items added here are Integer values, not text, so comparisons against SelectedItem
        ' must use numbers.
        For Each obj In listPayPeriodInYear
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListPayWeeks(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listPayWeeks
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListEmploeeClass(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listEmploeeClass
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListStateDeposit(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listStateDeposit
            cmbBox.Items.Add(obj)
        Next
    End Sub

    ''' <summary>
    ''' When blnFlagEmptyLine is True, a blank first item shifts every type down by one index. For
    ''' example, "941 Employee" then sits at index 1 instead of 0.
    ''' </summary>
    Friend Sub GetListEmploeeType(ByRef cmbBox As ComboBox, Optional blnFlagEmptyLine As Boolean = False)
        cmbBox.Items.Clear()

        If blnFlagEmptyLine Then
            cmbBox.Items.Add("")
        End If

        For Each obj In listEmploeeType
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListEmploeeMaritalStatus(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listEmploeeMaritalStatus
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListPreTaxHandlingMethod(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listPreTaxHandlingMethod
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListPreTaxType(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listPreTaxType
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListPreTaxBox12Code(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listBox12_W2
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListSortOrder(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listSortOrder
            cmbBox.Items.Add(obj)
        Next
    End Sub

    ''' <summary>
    ''' These are the sort choices for the check register, which adds Check Date to the employee
    ''' sort options.
    ''' </summary>
    Friend Sub GetCheckListSortOrder(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listSortOrderCheckRegister
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListAmountType(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listAmountType
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListFederalAdditionalAmountType(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listFederalAdditionalAmountType
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListStateAdditionalAmountType(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listStateAdditionalAmountType
            cmbBox.Items.Add(obj)
        Next
    End Sub

    Friend Sub GetListPreTaxTypeCalculation(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listPreTaxTypeCalculation
            cmbBox.Items.Add(obj)
        Next
    End Sub

    ''' <summary>
    ''' The entries load in the order of the misc. deduction codes, so an index in the box is the
    ''' stored code.
    ''' </summary>
    Friend Sub GetLlstMiscDedTypeCalculation(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listMiscDedTypeCalculation
            cmbBox.Items.Add(obj)
        Next
    End Sub

End Module
