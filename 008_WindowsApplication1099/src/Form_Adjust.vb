''' <summary>
''' Lets the user pick a 1099 form from a combo box and set horizontal and vertical offsets for it
''' with two spinners, previewing the shift on a drawn sample. Choosing a form loads its stored
''' offsets into the spinners, and any spinner change repaints the preview. OK saves the offsets for
''' the selected form and closes; Cancel closes without saving.
''' </summary>
Friend Class Form_Adjust

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ChangeSystem(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged
        Me.SampleDisplay.Invalidate()
    End Sub


    Private Sub SampleDisplay_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SampleDisplay.Paint
        e.Graphics.Clear(Color.White)
        Dim BorderRectangle As New Rectangle(50, 50, 100, 50)
        ' The ruler thickness is a fifth of the horizontal DPI, e.g. 19.2 pixels at 96 DPI, and
        ' the strips are 15 and 21 of these units long.
        Dim UnitsPerInch As Single = e.Graphics.DpiX / 5
        Dim DesiredScalingHeight As Single = 100 'DESIRED HEIGHT IN PIXELS FOR THE UNIT
        ' The pen width is far below one unit, so the lines draw as the thinnest line GDI+ allows.
        Dim BorderPen As New Pen(Color.Black, 1 / e.Graphics.DpiX)
        e.Graphics.FillRectangle(Brushes.BlanchedAlmond, 0, 0, UnitsPerInch, UnitsPerInch * 15)
        e.Graphics.FillRectangle(Brushes.BlanchedAlmond, 0, 0, UnitsPerInch * 21, UnitsPerInch)
        e.Graphics.DrawLine(BorderPen, UnitsPerInch, UnitsPerInch, UnitsPerInch, UnitsPerInch * 15)
        e.Graphics.DrawLine(BorderPen, UnitsPerInch, UnitsPerInch, UnitsPerInch * 21, UnitsPerInch)
        ' Each digit of "48" gives one tick: the tick for 4 sits at UnitsPerInch and is
        ' UnitsPerInch/4 long (4.8 at 96 DPI); the tick for 8 sits 25 further on and is
        ' UnitsPerInch/8 long (2.4).
        For idx As Integer = 1 To 48.ToString.Length
            Dim Divider As Single = CSng(Mid(48.ToString, idx, 1))
            Dim drawpos As Single = UnitsPerInch + ((DesiredScalingHeight / 4) * (idx - 1))
            e.Graphics.DrawLine(BorderPen, drawpos, 0, drawpos, UnitsPerInch / Divider)
            e.Graphics.DrawLine(BorderPen, 0, drawpos, UnitsPerInch / Divider, drawpos)
        Next
        ' Later drawing is measured from the inner corner of the rulers, so the samples sit clear
        ' of the strips.
        e.Graphics.TranslateTransform(UnitsPerInch, UnitsPerInch)
        Dim RegFont As New Font("Tahoma", 10, FontStyle.Regular)
        e.Graphics.DrawString("1099", RegFont, Brushes.Black, CType(BorderRectangle, RectangleF))
        If Me.cmb1099Form.Text.Length <> 0 Then

            ' The red copy is the black box at (50, 50) moved by the spinner values, e.g. 10 and
            ' -5 give (60, 45).
            Dim PreviewChange As New Rectangle( _
            CType((50 + Me.NumericUpDown1.Value), Integer), _
            CType((50 + Me.NumericUpDown2.Value), Integer), 100, 50)

            e.Graphics.DrawString("1099", RegFont, Brushes.Red, CType(PreviewChange, RectangleF))
        End If
        e.Graphics.PageUnit = GraphicsUnit.Display
        RegFont.Dispose()
        BorderPen.Dispose()
    End Sub


    Private Sub Form_Adjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        Get1099AdjustFormList(Me.cmb1099Form)
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        SavePrinterSettings()
        Me.Close()
    End Sub


    Private Sub SavePrinterSettings()
        ' Text typed into the combo without picking a list item is not saved.
        If Me.cmb1099Form.SelectedItem Is Nothing Then Exit Sub
        SaveAdjustFormInformation(Me.cmb1099Form.SelectedItem.ToString, CInt(Me.NumericUpDown1.Value), CInt(Me.NumericUpDown2.Value))
    End Sub

    Private Sub cmb1099Form_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb1099Form.SelectedIndexChanged
        Dim x As Integer = 0
        Dim y As Integer = 0
        ' x and y start at 0 before the lookup; setting the spinners raises their change event,
        ' and a value outside a spinner's range throws.
        GetAdjustFormInformation(Me.cmb1099Form.SelectedItem.ToString, x, y)
        Me.NumericUpDown1.Value = x
        Me.NumericUpDown2.Value = y
        Me.SampleDisplay.Invalidate()
    End Sub

    Private Sub cmb1099Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb1099Form.KeyDown
        ' While the list is open, Enter is left to choose an item.
        If Not Me.cmb1099Form.DroppedDown Then
            If e.KeyCode = Keys.Enter Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub Form_Adjust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The combo is skipped here because its own handler already moves focus.
        If e.KeyCode = Keys.Enter AndAlso Not Me.cmb1099Form.Focused Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
