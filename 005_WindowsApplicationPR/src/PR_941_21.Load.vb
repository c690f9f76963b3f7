' Loads the PR_941_21 form. It applies the program-wide visual style and fills ComboBox1 through
' GetListDepositors. It then calls GetScreenXMLInformation and groups text boxes into four arrays.
' Next it loads the worksheet collections, month collections and general information. Last, it
' calls Calculate_941 with the global year and quarter, so the calculation runs only after every
' earlier loader has returned.
Imports C1.Win.C1FlexGrid
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient
Imports WindowsApplication_PR.Module_Main

Partial Friend Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These controls are declared WithEvents so that handlers in the class can bind to their
    ''' events through Handles clauses.
    ''' </summary>
    Friend WithEvents TextBox231 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox230 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox229 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox228 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox227 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox226 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox225 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox224 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox223 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox222 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox221 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox220 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox219 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox218 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox217 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox216 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox215 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox214 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox212 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox211 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox213 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox193 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox194 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox190 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox189 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox188 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox208 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox207 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox206 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox205 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox204 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox210 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox209 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox248 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox247 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox246 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox245 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox249 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs when the form first loads, through Handles MyBase.Load. Each step is a plain
    ''' synchronous call, so the order written is the order executed.
    ''' </summary>
    Private Sub PR_941_21_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the shared g_ProgramVisualStyle so this form looks like the rest of the program.
        Me.VisualStyle = g_ProgramVisualStyle

        Call GetListDepositors(ComboBox1)

        Call GetScreenXMLInformation()

        ' Each array pairs one leading box with a consecutive run. For example, TextBox1 is
        ' followed by TextBox161 to TextBox168, giving nine entries. The other arrays hold nine,
        ' four and five entries, and all four are filled before the collection loaders run.
        myTextBoxArray1 = {TextBox1, TextBox161, TextBox162, TextBox163, TextBox164, TextBox165, TextBox166, TextBox167, TextBox168}
        myTextBoxArray2 = {TextBox53, TextBox169, TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, TextBox175, TextBox176}
        myTextBoxArray3 = {TextBox55, TextBox177, TextBox178, TextBox179}
        myTextBoxArray4 = {TextBox38, TextBox180, TextBox181, TextBox182, TextBox183}

        Call GetWorksheetCollections()

        Call GetMounthCollections()

        Call RetrieveGeneralInfomation()

        ' Runs after the arrays and loaded data are in place, for the period held in g_Year and
        ' g_Quarter.
        Call Calculate_941(g_Year, g_Quarter)
    End Sub
End Class
