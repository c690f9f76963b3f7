' Holds W2 helpers. One builds a code-to-label lookup of state and territory choices from
' localized resource text, and one clears the stored W2 rows for a given year from two tables in a
' single submit. Both run independently of each other and of the module-level fields.
Imports System.Data.SqlClient
Imports C1.C1Report
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports System.Text
Imports System.Data.Linq.SqlClient
Imports System.Math

Partial Module Module_W2

    ''' <summary>
    ''' Assigning Nothing to an Integer gives it the value 0, so each of these fields starts at
    ''' zero.
    ''' </summary>
    Private intFAMLI_CO As Integer = Nothing
    Private intPFML_CT As Integer = Nothing
    Private intWDUIHC_NJ As Integer = Nothing
    Private intSDI_NJ As Integer = Nothing
    Private intFLI_NJ As Integer = Nothing
    Private intSTT_OR As Integer = Nothing
    Private intPFL_NY As Integer = Nothing
    Private intFML_MA As Integer = Nothing
    Private intFML_ME As Integer = Nothing

    ''' <summary>
    ''' The map parameter is declared without a type, so Add is bound at run time. Any object passed
    ''' in must expose an Add taking a key and a value, or the call fails when the method runs.
    ''' </summary>
    Friend Sub Create_TTOC_Collection(ByRef map)

        Dim list As New List(Of Class_Item)
        ' The empty code goes first, so the map's first entry has key "" and display text " - "
        ' followed by the resource text for lblNone.
        list.Add(New Class_Item("", SR_instance.GetString("lblNone")))
        list.Add(New Class_Item("AK", SR_instance.GetString("cboItem131")))
        list.Add(New Class_Item("AL", SR_instance.GetString("cboItem132")))
        list.Add(New Class_Item("AR", SR_instance.GetString("cboItem133")))
        list.Add(New Class_Item("AZ", SR_instance.GetString("cboItem134")))
        list.Add(New Class_Item("CA", SR_instance.GetString("cboItem135")))
        list.Add(New Class_Item("CO", SR_instance.GetString("cboItem136")))
        list.Add(New Class_Item("CT", SR_instance.GetString("cboItem137")))
        list.Add(New Class_Item("DC", SR_instance.GetString("cboItem138")))
        list.Add(New Class_Item("DE", SR_instance.GetString("cboItem139")))
        list.Add(New Class_Item("FL", SR_instance.GetString("cboItem140")))
        list.Add(New Class_Item("GA", SR_instance.GetString("cboItem141")))
        list.Add(New Class_Item("HI", SR_instance.GetString("cboItem142")))
        list.Add(New Class_Item("IA", SR_instance.GetString("cboItem143")))
        list.Add(New Class_Item("ID", SR_instance.GetString("cboItem144")))
        list.Add(New Class_Item("IL", SR_instance.GetString("cboItem145")))
        list.Add(New Class_Item("IN", SR_instance.GetString("cboItem146")))
        list.Add(New Class_Item("KS", SR_instance.GetString("cboItem147")))
        list.Add(New Class_Item("KY", SR_instance.GetString("cboItem148")))
        list.Add(New Class_Item("LA", SR_instance.GetString("cboItem149")))
        list.Add(New Class_Item("MA", SR_instance.GetString("cboItem150")))
        list.Add(New Class_Item("MD", SR_instance.GetString("cboItem151")))
        list.Add(New Class_Item("ME", SR_instance.GetString("cboItem152")))
        list.Add(New Class_Item("MI", SR_instance.GetString("cboItem153")))
        list.Add(New Class_Item("MN", SR_instance.GetString("cboItem154")))
        list.Add(New Class_Item("MO", SR_instance.GetString("cboItem155")))
        list.Add(New Class_Item("MS", SR_instance.GetString("cboItem156")))
        list.Add(New Class_Item("MT", SR_instance.GetString("cboItem157")))
        list.Add(New Class_Item("NC", SR_instance.GetString("cboItem158")))
        list.Add(New Class_Item("ND", SR_instance.GetString("cboItem159")))
        list.Add(New Class_Item("NE", SR_instance.GetString("cboItem160")))
        list.Add(New Class_Item("NH", SR_instance.GetString("cboItem161")))
        list.Add(New Class_Item("NJ", SR_instance.GetString("cboItem162")))
        list.Add(New Class_Item("NM", SR_instance.GetString("cboItem163")))
        list.Add(New Class_Item("NV", SR_instance.GetString("cboItem164")))
        list.Add(New Class_Item("NY", SR_instance.GetString("cboItem165")))
        list.Add(New Class_Item("OH", SR_instance.GetString("cboItem166")))
        list.Add(New Class_Item("OK", SR_instance.GetString("cboItem167")))
        list.Add(New Class_Item("OR", SR_instance.GetString("cboItem168")))
        list.Add(New Class_Item("PA", SR_instance.GetString("cboItem169")))
        list.Add(New Class_Item("RI", SR_instance.GetString("cboItem170")))
        list.Add(New Class_Item("SC", SR_instance.GetString("cboItem171")))
        list.Add(New Class_Item("SD", SR_instance.GetString("cboItem172")))
        list.Add(New Class_Item("TN", SR_instance.GetString("cboItem173")))
        list.Add(New Class_Item("TX", SR_instance.GetString("cboItem174")))
        list.Add(New Class_Item("UT", SR_instance.GetString("cboItem175")))
        list.Add(New Class_Item("VA", SR_instance.GetString("cboItem176")))
        list.Add(New Class_Item("VI", SR_instance.GetString("cboItem177")))
        list.Add(New Class_Item("VT", SR_instance.GetString("cboItem178")))
        list.Add(New Class_Item("WA", SR_instance.GetString("cboItem179")))
        list.Add(New Class_Item("WI", SR_instance.GetString("cboItem180")))
        list.Add(New Class_Item("WV", SR_instance.GetString("cboItem181")))
        list.Add(New Class_Item("WY", SR_instance.GetString("cboItem182")))

        ' Entries reach the map in list order. The keys are the codes themselves, so a caller can
        ' look up the label for a stored code directly.
        For Each item As Class_Item In list

            ' For the item ("AK", text of cboItem131), this adds key "AK" with value "AK - "
            ' followed by that text.
            map.Add(item.ID.ToString, item.ID.ToString + " - " + item.Name.ToString)

        Next

        ' Clearing the local only drops this reference once the map has been filled; the map keeps
        ' its own copies of the strings.
        list = Nothing

    End Sub

    ''' <summary>
    ''' Deletes the records of the given year from 'PR_W2Information' and 'PR_W2LocalAndStateAdditionalInfo'
    ''' </summary>
    ''' <param name="strYear"></param>
    ''' <remarks></remarks>
    Private Sub DeletePrevEntires_W2(ByVal strYear As String)

        ' The context reads the shared connection string from Utility and tracks every pending
        ' delete until SubmitChanges runs.
        Dim dtx = New MyDatabaseContext(Utility.g_strConnectionString)

        Try

            ' A year with no rows queues nothing, and the submit then changes nothing.
            For Each linej2 In (From line2 In dtx.PR_W2Information
                                 Where line2.Year = CInt(Val(strYear))
                                 Select line2)
                ' DeleteOnSubmit only marks the row. Nothing reaches the database until the
                ' SubmitChanges call below.
                dtx.PR_W2Information.DeleteOnSubmit(linej2)
            Next

            ' The same year filter is applied to the additional state and local rows, so both
            ' tables are cleared for the year.
            For Each linej2_a In (From line2 In dtx.PR_W2LocalAndStateAdditionalInfo
                                  Where line2.Year = CInt(Val(strYear))
                                  Select line2)
                dtx.PR_W2LocalAndStateAdditionalInfo.DeleteOnSubmit(linej2_a)
            Next

            ' In LINQ to SQL, SubmitChanges runs all queued deletes for both tables in one
            ' transaction by default, so a failure leaves both tables unchanged.
            dtx.SubmitChanges()

        Catch ex As Exception
            ' Throw without an argument rethrows the original exception with its stack trace
            ' intact, so the caller sees where the delete failed.
            Throw
        End Try

    End Sub

End Module
