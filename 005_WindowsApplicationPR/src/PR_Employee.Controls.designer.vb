Partial Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents C1DateEdit6 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid5 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1DateEdit5 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid8 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid7 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents C1FlexGrid9 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid10 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
