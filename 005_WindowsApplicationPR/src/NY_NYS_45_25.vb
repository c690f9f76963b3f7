' Shows three page images picked by year on a ribbon-styled form whose text boxes, check boxes and
' grid hold field values. On load it applies the program-wide visual style, sets the images, then
' calls RetrieveInfomation to fill the fields. The Cancel action just closes the form.
Partial Class NY_NYS_45_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses, and Friend exposes the controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents C1FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox82 As TextBox
    Friend WithEvents TextBox81 As TextBox
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents TextBox79 As TextBox
    Friend WithEvents TextBox78 As TextBox
    Friend WithEvents TextBox77 As TextBox
    Friend WithEvents TextBox76 As TextBox
    Friend WithEvents TextBox75 As TextBox
    Friend WithEvents TextBox85 As TextBox
    Friend WithEvents TextBox84 As TextBox
    Friend WithEvents TextBox83 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents TextBox63 As TextBox

    ''' <summary>
    ''' Close raises the form's closing events.
    ''' </summary>
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub NY_NYS_45_25_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The style is applied first, so the form takes the program's look before the images and
        ' data are loaded.
        Visualstyle = g_ProgramVisualStyle
        ' Only 2026 has its own images. Any other g_Year, such as 2025 or 2027, falls to Case Else
        ' and shows the _25 images.
        Select Case g_Year
            Case 2026
                Me.C1PictureBox1.BackgroundImage = My.Resources.NY_NYS_45_1_26
                Me.C1PictureBox2.BackgroundImage = My.Resources.NY_NYS_45_2_26
                Me.C1PictureBox3.BackgroundImage = My.Resources.NY_NYS_45_3_26
            Case Else
                Me.C1PictureBox1.BackgroundImage = My.Resources.NY_NYS_45_1_25
                Me.C1PictureBox2.BackgroundImage = My.Resources.NY_NYS_45_2_25
                Me.C1PictureBox3.BackgroundImage = My.Resources.NY_NYS_45_3_25
        End Select
        ' RetrieveInfomation runs last, after the page images are set, once each time this form
        ' instance loads.
        RetrieveInfomation()
    End Sub
End Class
