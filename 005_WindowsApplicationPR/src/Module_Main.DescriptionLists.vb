Imports System.Data.Linq
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.C1Pdf
Imports C1.C1Report
Imports System.Runtime.InteropServices
Imports C1.Win.C1Command
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.Data.SqlClient
Imports C1.Win.C1BarCode
Imports AxAcroPDFLib

Partial Module Module_Main

#Region "LoadStrings"

    Friend Sub GetAllDescriptionsList(ByRef map As Object)
        'this function retrieves the names of payrolls from the database
        'and adds them to the specified flex datamap

        Dim ctx As New MyDatabaseContext(g_strConnectionString)
        ' Tracking is off because the rows are only read. LINQ to SQL allows this only before the
        ' context runs its first query.
        ctx.ObjectTrackingEnabled = False

        Dim named = (From group_ In ctx.PR_Descriptions
                     Order By group_.Id
                     Select group_.Id, group_.Description).AsQueryable

        If Not named Is Nothing Then
            ' Numbering starts at 1, and each entry's text begins with its position in Id order.
            ' Id 7 in third place shows as "3 ( " followed by its description.
            Dim counter As Integer = 1
            For Each ps In named
                'add entry to combobox
                map.Add(ps.Id.ToString, counter.ToString & " " & "( " & ps.Description.ToString)
                counter += 1
            Next
        End If
    End Sub
    Friend Sub GetPayInformationTableSetup(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim pfc As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)

        GetAllPayDescriptionsList(pfc)

        ' Column 0 stores the description Id as the key and shows the numbered text mapped to it.
        fg.Cols(0).DataMap = pfc
    End Sub
    Friend Sub GetDeductionInformationTableSetup(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim pfc As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)

        GetAllDeductionDescriptionsList(pfc)

        fg.Cols(0).DataMap = pfc

    End Sub
    Friend Sub GetAllPayDescriptionsList(ByRef map As Object)
        'this function retrieves the names of payrolls from the database
        'and adds them to the specified flex datamap

        Dim ctx As New MyDatabaseContext(g_strConnectionString)
        ctx.ObjectTrackingEnabled = False

        ' Both filters here must stay in step with the skip rule below.
        Dim named = (From group_ In ctx.PR_Descriptions
                     Where group_.CodeID = 1 Or group_.CodeID = 5
                     Order By group_.CodeID, group_.Id
                     Select group_.Id, group_.Description, group_.CodeID).AsQueryable

        If Not named Is Nothing Then
            Dim counter As Integer = 1
            For Each ps In named
                'need this logic to prevent the calculated total earnings item from being added to the dropdown list
                If ps.CodeID = 1 And (ps.Id = 13 Or ps.Id = 14) Then
                    'do nothing
                Else
                    'add entry to combobox
                    map.Add(ps.Id.ToString, counter.ToString & " " & "( " & ps.Description.ToString)
                    ' Skipped items do not advance the counter, so the shown numbers have no gaps.
                    counter += 1
                End If
            Next
        End If
    End Sub
    Friend Sub GetAllDeductionDescriptionsList(ByRef map As Object)
        'this function retrieves the names of payrolls from the database
        'and adds them to the specified flex datamap

        Dim ctx As New MyDatabaseContext(g_strConnectionString)
        ctx.ObjectTrackingEnabled = False

        Dim named = (From group_ In ctx.PR_Descriptions
                     Where group_.CodeID = 2 Or group_.CodeID = 4 Or group_.CodeID = 5
                     Order By group_.CodeID, group_.Id
                     Select group_.Id, group_.Description, group_.CodeID).AsQueryable

        If Not named Is Nothing Then
            Dim counter As Integer = 1
            For Each ps In named
                'need this logic to prevent the calculated total deduction item from being added to the dropdown list
                If ps.CodeID = 2 And (ps.Id = 18 Or ps.Id = 19 Or ps.Id = 24 Or ps.Id = 25) Then
                    'do nothing
                Else
                    'add entry to combobox
                    map.Add(ps.Id.ToString, counter.ToString & " " & "( " & ps.Description.ToString)
                    counter += 1
                End If
            Next
        End If
    End Sub
    Friend Sub GetDepartmentList(ByRef cmbBox As ComboBox)

        cmbBox.Items.Clear()

        Dim ctx As New MyDatabaseContext(g_strConnectionString)
        ctx.ObjectTrackingEnabled = False

        Dim lists = From p In ctx.Main_Departments
                    Order By p.DepartmentName
                    Select p.Id, p.DepartmentName

        If Not lists Is Nothing Then
            ' Binding enumerates the query, which is when it runs.
            cmbBox.DataSource = lists.AsQueryable
            cmbBox.DisplayMember = "DepartmentName"
            cmbBox.ValueMember = "Id"
        End If
    End Sub

#End Region

End Module
