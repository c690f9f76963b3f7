' Manages risk class data through LINQ to SQL contexts built from the global connection string. It
' can delete a risk class row for the current year, add or delete locality code rows keyed by a
' risk class string, check either table for a risk class, and fill a grid column's lookup map with
' locality codes. Each routine opens its own context, so no tracked state carries between calls.
' Deletes report errors in a message box, the checks return False on any error, and the list
' loader ignores errors, leaving the map partly filled.
Imports System.Data.Linq.SqlClient
Imports System.Data.SqlServerCe
Imports System.Linq.Expressions
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Partial Module Module_WA

    Friend Sub DeleteRiskClass(ByVal id As Long)
        Try
            Dim DB As New MyDatabaseContext(g_strConnectionString)

            ' SingleOrDefault yields Nothing when no row has this id in the global year, so
            ' nothing is deleted; more than one match throws and goes to the message box.
            Dim strRiskClassInfo =
                (From c In DB.PR_RiskClass
                Where c.Id.Equals(id) AndAlso c.Year = g_Year
                Select c).SingleOrDefault

            If Not IsNothing(strRiskClassInfo) Then
                DB.PR_RiskClass.DeleteOnSubmit(strRiskClassInfo)

                DB.SubmitChanges()
            End If

        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub

    Friend Sub DeleteLocalityRiskClass(ByVal strRiskClass As String)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            ' Matches every locality row with this TaxCode, whatever its State or TaxType; with no
            ' matches, SubmitChanges has nothing to send.
            Dim strLocalityRiskClassInfo =
                (From c In db.PR_LocalityCode
                Where c.TaxCode.Equals(strRiskClass)
                Select c)

            For Each ct In strLocalityRiskClassInfo
                db.PR_LocalityCode.DeleteOnSubmit(ct)
            Next

            db.SubmitChanges()

        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub

    Function CheckRiskClassTableForExistRiskClass(ByVal strRiskClass As String) As Boolean
        Try

            CheckRiskClassTableForExistRiskClass = False
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because the rows are only counted, never changed.
            db.ObjectTrackingEnabled = False

            Dim qTC As IQueryable(Of PR_RiskClass) =
                (From c In db.PR_RiskClass
                Where c.RiskClass.Equals(strRiskClass)
                Select c)

            If Not IsNothing(qTC) Then
                ' Count runs as a server-side count rather than loading the rows.
                If qTC.Count > 0 Then
                    CheckRiskClassTableForExistRiskClass = True
                End If
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    Function CheckLocalTableForExistRiskClass(ByVal strRiskClass As String) As Boolean
        Try

            CheckLocalTableForExistRiskClass = False
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False

            Dim qTC As IQueryable(Of PR_LocalityCode) =
                (From c In db.PR_LocalityCode
                Where c.TaxCode.Equals(strRiskClass)
                Select c)

            If Not IsNothing(qTC) Then
                If qTC.Count > 0 Then
                    CheckLocalTableForExistRiskClass = True
                End If
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Sub AddNewLocalityRiskClass(ByVal strRiskClass As String)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            ' TaxType True and State "NONE" are exactly what GetRiskClassList filters on, so a row
            ' added here appears in the grid's lookup list.
            Dim tc As New PR_LocalityCode With {
                .TaxType = True,
                .CreateDate = Date.Today,
                .State = "NONE"
            }

            With tc
                .TaxCode = (strRiskClass.ToString.ToUpper.Trim & "")
            End With

            db.PR_LocalityCode.InsertOnSubmit(tc)

            db.SubmitChanges()
        Catch ex As Exception
            MsgBox("An error happened while wrting to database. " & ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub

    Friend Sub SetRiskClassInformation(ByRef fgLocal As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim strCurrentColumnInfo As String = String.Empty

        strCurrentColumnInfo = "..#0;.TaxCode"

        ' The dictionary is filled before it is attached, so column 0 shows the numbered labels in
        ' place of stored Ids.
        Dim oDictionaryState As New MultiColumnDictionary(strCurrentColumnInfo, 1, False)

        GetRiskClassList(oDictionaryState)

        fgLocal.Cols(0).DataMap = oDictionaryState

    End Sub

    Private Sub GetRiskClassList(ByRef map As Object)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False

            ' Rows are sorted by TaxCode before numbering, so the label numbers follow
            ' alphabetical code order.
            Dim query As IQueryable(Of st(Of Long, String)) =
                (From c In db.PR_LocalityCode
                Order By c.TaxCode
                Where c.State = "NONE" And c.TaxType
                Select New st(Of Long, String)(c.Id, c.TaxCode)).AsQueryable

            If Not query Is Nothing Then
                ' Numbering starts at 1. For codes "ABC" then "XYZ", Ids map to "1 - ABC" and "2 -
                ' XYZ".
                Dim Counter As Integer = 1
                For Each itm In query
                    Dim st = CType(itm, st(Of Long, String))
                    ' Because map is typed as Object, Add is resolved at run time against whatever
                    ' dictionary the caller passed in.
                    map.Add(st.Id, (Counter.ToString + " - " + itm.TaxCode.ToString))
                    Counter += 1
                Next
            End If
        Catch ex As Exception

        End Try


    End Sub


End Module
