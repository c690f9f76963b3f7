' A payroll employee template form. On load it applies the program-wide visual style and fills the
' header combo boxes from shared lookup routines. It then attaches drop-down editors and lookup
' dictionaries to columns of the deduction and pay grids. Last, it loads the company's saved
' template values from an XML file, or creates that file when it is absent, and brings the first
' tab page to the front. The Cancel button simply closes the form.
Partial Class PR_Employee_Template
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid4 As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' ActCancel is declared WithEvents so that the Handles clause on ActCancel_Click can bind to
    ''' its Click event.
    ''' </summary>
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid8 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid7 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Close()
    End Sub

    Private Sub PR_Employee_Template_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The style comes from the global setting, so this form matches the other forms of the
        ' program.
        VisualStyle = g_ProgramVisualStyle
        Call GetListEmploeeType(ComboBox2, False)
        Call GetStateList(ComboBox1)
        Call GetListPayPeriod(ComboBox3)
        Call GetListEmploeeMaritalStatus(ComboBox4)
        ' The same marital-status list fills two separate combos, and the customer-states list
        ' below fills three, so each combo keeps its own choice.
        Call GetListEmploeeMaritalStatus(ComboBox16)
        Call GetCustomerStatesList(ComboBox9)
        Call GetCustomerStatesList(ComboBox10)
        Call GetCustomerStatesList(ComboBox11)
        Call GetDepartmentList(ComboBox15)


        ' Setting SelectedIndex to 0 raises ArgumentOutOfRangeException when a list is empty, so
        ' these four lookups must each return at least one item.
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        ComboBox16.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0


        ' The box-number entries are added in the order they are listed, and no entry is selected,
        ' so this combo starts blank.
        For Each nLine In listBox1099_NEC
            cmbBoxNumber.Items.Add(nLine)
        Next
        ' Each grid column gets its own new ComboBox as its Editor, so editing a cell in that
        ' column offers the items filled in by the lookup routine.
        Dim cbo As New ComboBox
        GetListPayMethod(cbo)
        C1FlexGrid4.Cols(2).Editor = cbo

        Dim cbo1 As New ComboBox
        GetListPreTaxTypeCalculation(cbo1)
        C1FlexGrid1.Cols(3).Editor = cbo1
        Dim cbo2 As New ComboBox
        GetLlstMiscDedTypeCalculation(cbo2)
        C1FlexGrid2.Cols(3).Editor = cbo2

        ' Setting DataMap makes the column store keys but show the dictionary's text for them. The
        ' dictionary starts empty and is filled by the lookup call.
        Dim PaymentMethodDic As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetPayTypeList(PaymentMethodDic)
        C1FlexGrid4.Cols(1).DataMap = PaymentMethodDic

        Dim DepartmentDic As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetDepartmentComboList(DepartmentDic)
        C1FlexGrid4.Cols(5).DataMap = DepartmentDic

        Dim PreTaxTypeDic As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetPreTaxTypeList(PreTaxTypeDic)
        C1FlexGrid1.Cols(1).DataMap = PreTaxTypeDic


        Dim MiscDeductionDic As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetMiscDeductionList(MiscDeductionDic)
        C1FlexGrid2.Cols(1).DataMap = MiscDeductionDic


        ' The path is built by plain concatenation, so g_strDatabasePath must already end with a
        ' separator. Each company ID gets its own template file.
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "PrTypeTemplate.xml") Then
            GetScreenXMLInformation()
        Else
            CreateTemplateFile()
        End If
        ' Page 0 is brought forward after loading, so the form always opens on its first tab.
        C1DockingTab1.SlideShowPage(0)
    End Sub


End Class
