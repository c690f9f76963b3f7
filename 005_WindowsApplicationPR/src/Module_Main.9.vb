Option Explicit On

Imports System.Reflection
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq.Mapping

Imports C1.Win.C1FlexGrid

Imports C1.Win.C1Command
Imports C1.C1Report

Imports WindowsApplication_PR.WindowsApplication_PR

Partial Module Module_Main

    Friend listSortOrder As Object = New List(Of String)({"Employee Number", "Employee Name"})
    Friend listSortOrderCheckRegister As Object, listAmountType As Object, listFederalAdditionalAmountType As Object, listStateAdditionalAmountType As Object, listPreTaxTypeCalculation As Object, listMiscDedTypeCalculation, listEmploeeClass As Object, listEmploeeType As Object, listEmploeeMaritalStatus As Object, listPayMethod As Object, listPayPeriod, listPayWeeks As Object, listPayPeriodInYear As Object, listPreTaxType As Object, listPreTaxHandlingMethod As Object, listBox12_W2 As Object

#Region "Private list items"

    ''' <summary>
    ''' Binds employees sorted by last name. The box shows value2, and SelectedValue returns value1.
    ''' </summary>
    Friend Sub GetEmployerList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        Dim myContext = New MyDatabaseContext(g_strConnectionString)
        ' This is a read-only lookup, so change tracking is off and entities loaded here cannot be
        ' submitted back.
        myContext.ObjectTrackingEnabled = False

        Dim sp = From p In myContext.PR_EmployeeInfo
                 Order By p.LName
                 Select New sp(Of Long, String)(p.Id, p.LName)

        If sp IsNot Nothing Then
            cmbBox.DataSource = sp.AsQueryable
            ' These member names are resolved as strings at binding time and must match the
            ' property names of sp.
            cmbBox.DisplayMember = "value2"
            cmbBox.ValueMember = "value1"
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns the rate of the first row matching position, state and year, or 0 when none matches,
    ''' so a missing setup looks the same as a zero rate.
    ''' </summary>
    Friend Function GetStateSetupInfo(ByVal intYear As Integer, ByVal strState As String, ByVal intPos As Integer) As Decimal
        Dim result As Decimal = 0
        Dim myContext = New MyDatabaseContext(g_strConnectionString)

        ' There is no Order By, so when several rows match, the database decides which one
        ' FirstOrDefault returns.
        Dim preStateTaxes = myContext.PR_StateTaxes.Where(Function(x) x.PosID = intPos And x.State = strState And x.Year.Equals(intYear)).FirstOrDefault

        If preStateTaxes IsNot Nothing Then
            result = CDec(preStateTaxes.Rate)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Items are appended in source order, so SelectedIndex maps directly to the position in
    ''' listPayMethod.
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

    Friend Sub GetListEmploeeType(ByRef cmbBox As ComboBox, Optional blnFlagEmptyLine As Boolean = False)
        cmbBox.Items.Clear()

        ' The blank entry takes index 0, which shifts every employee type's index up by one.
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

    Friend Sub GetLlstMiscDedTypeCalculation(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each obj In listMiscDedTypeCalculation
            cmbBox.Items.Add(obj)
        Next
    End Sub

End Module
