Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox180 As TextBox
    Friend WithEvents TextBox184 As TextBox
    Friend WithEvents TextBox185 As TextBox
    Friend WithEvents TextBox186 As TextBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TextBox191 As TextBox
    Friend WithEvents TextBox192 As TextBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents TextBox202 As TextBox
    Friend WithEvents TextBox203 As TextBox
    Friend WithEvents TextBox201 As TextBox
    Friend WithEvents TextBox200 As TextBox
    Friend WithEvents TextBox199 As TextBox
    Friend WithEvents TextBox198 As TextBox
    Friend WithEvents TextBox197 As TextBox
    Friend WithEvents TextBox196 As TextBox
    Friend WithEvents TextBox195 As TextBox
    Friend WithEvents TextBox187 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents C1PictureBox5 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox193 As TextBox
    Friend WithEvents TextBox194 As TextBox
    Friend WithEvents TextBox190 As TextBox
    Friend WithEvents TextBox189 As TextBox
    Friend WithEvents TextBox188 As TextBox
    Friend WithEvents TextBox208 As TextBox
    Friend WithEvents TextBox207 As TextBox
    Friend WithEvents TextBox206 As TextBox
    Friend WithEvents TextBox205 As TextBox
    Friend WithEvents TextBox204 As TextBox
    Friend WithEvents TextBox210 As TextBox
End Class
