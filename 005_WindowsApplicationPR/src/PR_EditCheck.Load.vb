' Prepares the check-editing form on load. It applies the shared visual style and passes four
' combo boxes and five grids to setup helpers. It then clears user data from four grids and blocks
' row adding on them. Last, it retrieves the entry chosen by g_EntriesID and the employee
' information, and recalculates totals.
Imports C1.Win.C1Input
Imports System.Math
Imports WELSANOR
Partial Friend Class PR_EditCheck
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PR_EditCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        GetCheckingAccountList(ComboBox2)
        GetCustomerStatesList(ComboBox9)
        GetCustomerStatesList(ComboBox6)
        GetCustomerStatesList(ComboBox7)
        CheckPayTypeTableSetup(PR_TypeEntries.Taxes, C1FlexGrid1)
        CheckPreTaxTableSetup(C1FlexGrid3)
        CheckMiscDeductionTableSetup(C1FlexGrid4, False)
        CheckStdDeductionTableSetup(C1FlexGrid2)
        GetEmployeeInformation(C1FlexGrid6)
        'set all grid to clear for calculation
        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        C1FlexGrid2.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        C1FlexGrid3.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        C1FlexGrid4.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)

        ' These four grids accept no user-added rows, so their rows come only from the setup and
        ' retrieval calls.
        C1FlexGrid1.AllowAddNew = False
        C1FlexGrid2.AllowAddNew = False
        C1FlexGrid3.AllowAddNew = False
        C1FlexGrid4.AllowAddNew = False

        ' Retrieval runs only after the grids are configured and emptied. RecalculateTotalInfo
        ' runs last so that it works on whatever the two retrieval calls placed in the form.
        Call RetrieveCheckInfomation(g_EntriesID)
        Call RetrieveEmployeeInfomation()
        Call RecalculateTotalInfo()
    End Sub


End Class
