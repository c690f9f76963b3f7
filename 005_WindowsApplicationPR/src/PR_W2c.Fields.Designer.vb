Partial Friend Class PR_W2c
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents txtField14_4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_4Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_3Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_2Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_1Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField14_3Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_4Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField12_3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_2Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_1Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField11 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField10 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField8 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField7 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField6 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField5 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtEmployeeAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtControlNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerName As System.Windows.Forms.TextBox
    Friend WithEvents txtFederalID As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox

End Class
