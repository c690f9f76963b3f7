' Shows a ribbon-styled form that, on load, fills its text boxes with company details, the state's
' _SUIID-type ID and today's date, and closes on cancel.
Imports C1.Win.C1Ribbon
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Partial Friend Class OR_WR_18
    Inherits C1.Win.C1Ribbon.C1RibbonForm
#Region "Form Members"


#End Region

#Region "Form Events"

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub


    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

    End Sub


#End Region

#Region "Form Functions"


#End Region

    Private Sub OR_WR_18_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Runs after the visual style is set, each time the form loads.
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        ' Filled by RetrieveCompanyInfomation and read by the integer keys 1, 0 and 8; a missing
        ' key yields Nothing.
        Dim htOutput As New Hashtable
        Dim Year As String = g_Year
        Dim Quarter As String = g_Quarter
        RetrieveCompanyInfomation(htOutput)
        TextBox1.Text = htOutput(1)
        TextBox2.Text = GetStateID(strState, PR_StateIDType._SUIID)
        TextBox3.Text = htOutput(0)
        ' Uses the current culture's short date pattern.
        TextBox19.Text = Now.ToShortDateString
        TextBox20.Text = htOutput(8)

    End Sub
End Class
