' Fills Windows Forms combo boxes with the choices the 1099 screens offer. Vendor and department
' boxes are bound to a LINQ query over the database at g_strConnectionString, sorted by name. The
' state, form, adjust and box-number boxes are filled item by item from lists, and the form and
' box-number choices depend on g_strYear. Each routine clears its box first, so calling it again
' replaces the choices instead of appending to them.
Imports AxAcroPDFLib
Imports VB = Microsoft.VisualBasic
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.Win.C1Command
Imports C1.C1Report
Imports System.Data.SqlTypes
Imports System.Data.SqlServerCe
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Module Module_1099
#Disable Warning IDE1006 ' Naming Styles
    Sub GetVendorList(ByRef cmbBox As ComboBox)
#Enable Warning IDE1006 ' Naming Styles
        ' The binding is dropped before clearing because WinForms refuses to change Items while a
        ' DataSource is set, and a second call would otherwise fail on a box bound by the first.
        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        Dim context As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
        ' Rows are only read for display, so change tracking is switched off to skip that
        ' overhead.
        context.ObjectTrackingEnabled = False

        ' The query is deferred and runs when the box is bound; the anonymous type's property
        ' names are the strings given to DisplayMember and ValueMember below.
        Dim myQuery = From m In context.Main_Vendors Order By m.VendorName Select New With {.VendorID = m.VendorID, .VendorName = m.VendorName}
        If myQuery Is Nothing Then
            Return
        End If
        cmbBox.DataSource = myQuery.AsQueryable
        ' The user sees VendorName while SelectedValue returns the matching VendorID, so the two
        ' strings must stay in step with the projection's property names.
        cmbBox.DisplayMember = "VendorName"
        cmbBox.ValueMember = "VendorID"
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Sub GetDepartmentList(ByRef cmbBox As ComboBox)
#Enable Warning IDE1006 ' Naming Styles
        ' Same unbind-then-clear order as the vendor list, for the same reason.
        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        Dim context As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
        context.ObjectTrackingEnabled = False

        Dim myQuery = From m In context.Main_Departments Order By m.DepartmentName Select New With {m.Id, m.DepartmentName}
        If myQuery Is Nothing Then
            Return
        End If
        cmbBox.DataSource = myQuery.AsQueryable
        cmbBox.DisplayMember = "DepartmentName"
        ' Here SelectedValue yields the department's Id rather than its name.
        cmbBox.ValueMember = "Id"
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Sub GetStateList(ByRef cmbBox As ComboBox)
#Enable Warning IDE1006 ' Naming Styles
        ' Unlike the vendor and department boxes, this one is filled by adding items, so there is
        ' no binding to drop before Clear.
        cmbBox.Items.Clear()

        For Each myItem In listState
            cmbBox.Items.Add(myItem)

        Next
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' A form name that matches no Case leaves the box empty, because it was already cleared.
    ''' </summary>
    Sub Get1099BoxNumberList(ByRef cmbBoxNumber As ComboBox, ByVal str1099Form As String)
#Enable Warning IDE1006 ' Naming Styles

        cmbBoxNumber.Items.Clear()

        Select Case str1099Form
            Case "1098"
                For Each myItem In listBox1098
                    cmbBoxNumber.Items.Add(myItem)
                Next

            Case "1098-E"
                For Each myItem In listBox1098_E
                    cmbBoxNumber.Items.Add(myItem)

                Next
            Case "1098-T"
                For Each myItem In listBox1098_T
                    cmbBoxNumber.Items.Add(myItem)
                Next
            Case "1099-A"
                For Each myItem In listBox1099_A
                    cmbBoxNumber.Items.Add(myItem)
                Next

            Case "1099-B"
                For Each myItem In listBox1099_B
                    cmbBoxNumber.Items.Add(myItem)

                Next
            Case "1099-C"
                For Each myItem In listBox1099_C
                    cmbBoxNumber.Items.Add(myItem)
                Next

            Case "1099-DIV"
                For Each myItem In listBox1099_DIV
                    cmbBoxNumber.Items.Add(myItem)
                Next
            Case "1099-NEC"
                ' g_strYear is compared as a number, so a year of 2025 or later selects
                ' listBox1099_NEC_25, and 2024 or earlier selects listBox1099_NEC.
                If g_strYear > 2024 Then
                    For Each myItem In listBox1099_NEC_25
                        cmbBoxNumber.Items.Add(myItem)
                    Next
                Else
                    For Each myItem In listBox1099_NEC
                        cmbBoxNumber.Items.Add(myItem)
                    Next
                End If

            Case "1099-OID"
                For Each myItem In listBox1099_OID
                    cmbBoxNumber.Items.Add(myItem)

                Next
            ' 1099-INT always uses listBox1099_INT_15, whatever the year.
            Case "1099-INT"
                For Each myItem In listBox1099_INT_15
                    cmbBoxNumber.Items.Add(myItem)

                Next
            Case "1099-K"
                For Each myItem In listBox1099_K
                    cmbBoxNumber.Items.Add(myItem)

                Next

            Case "1099-MISC"
                For Each myItem In listBox1099_MISC
                    cmbBoxNumber.Items.Add(myItem)

                Next
            Case "1099-PATR"
                For Each myItem In listBox1099_PATR
                    cmbBoxNumber.Items.Add(myItem)

                Next

            Case "1099-Q"
                For Each myItem In listBox1099_Q
                    cmbBoxNumber.Items.Add(myItem)

                Next
            Case "1099-R"
                For Each myItem In listBox1099_R
                    cmbBoxNumber.Items.Add(myItem)

                Next
            Case "1099-S"
                For Each myItem In listBox1099_S
                    cmbBoxNumber.Items.Add(myItem)

                Next
            Case "1099-SA"
                For Each myItem In listBox1099_SA
                    cmbBoxNumber.Items.Add(myItem)
                Next

        End Select

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Sub Get1099FormList(ByRef cmbBox As ComboBox)
#Enable Warning IDE1006 ' Naming Styles
        cmbBox.Items.Clear()

        ' The tests run newest first. A year of 2021 matches here and gets list1099_2020; 2018
        ' fails this test but passes the next and gets list1099_2016; 2016 or earlier falls to
        ' list1099.
        If g_strYear > 2019 Then
            For Each myItem In list1099_2020
                cmbBox.Items.Add(myItem)

            Next
        ElseIf g_strYear > 2016 Then
            For Each myItem In list1099_2016
                cmbBox.Items.Add(myItem)

            Next
        Else
            For Each myItem In list1099
                cmbBox.Items.Add(myItem)

            Next
        End If
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Sub Get1099AdjustFormList(ByRef cmbBox As ComboBox)
#Enable Warning IDE1006 ' Naming Styles
        ' The adjust list does not depend on the year.
        cmbBox.Items.Clear()
        For Each myItem In list1099_Adjust
            cmbBox.Items.Add(myItem)

        Next
    End Sub
End Module
