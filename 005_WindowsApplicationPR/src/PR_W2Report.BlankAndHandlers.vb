' Handles the W2 report form's print and grid actions. It prints the grid through a report dialog,
' opens a second report dialog, keeps only grid column 2 editable, ticks or clears every data row
' of that column from a check box, and builds a blank W2 page as a PDF. The blank page is drawn
' onto C1PdfDocument1, which is cleared first, then saved to a file under the company's database
' path, handed to StartAndWaitProcess and deleted. Text positions on that page depend on g_Year
' and on the x, y offsets that GetAdjustFormInformation reads before any drawing.
#Region "Imports"
Option Explicit On
Option Infer Off
Imports C1.Win.C1FlexGrid
#End Region

Partial Class PR_W2Report

    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The grid is handed to the print dialog and g_ReportIndex is set before ShowDialog, so the
    ''' dialog has both when it opens. The Using block disposes the dialog whatever the result, and
    ''' any failure is shown in a message box instead of propagating.
    ''' </summary>
    Private Sub ActPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintReport.Click
        Try
            Using PrintDocument As New PR_ReportC1PrintDocument
            PrintDocument.fgTemp1 = C1FlexGrid1
            g_ReportIndex = 68
            If PrintDocument.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            End If
            End Using
        Catch ex As Exception
            MsgBox(L000939 & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    

    ''' <summary>
    ''' Only column 2 can be edited, and every other column has its edit cancelled. This makes the
    ''' column that Check_Uncheck_All_Column fills the only one the user can change.
    ''' </summary>
    Private Sub C1FlexGrid1_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        Select Case e.Col
            Case 2
            Case Else
                ' Cam khong cho sua
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' The report index is set on the dialog instance itself before showing it, and the dialog
    ''' result is not acted on.
    ''' </summary>
    Private Sub C1Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Button1.Click
        Using PrintDocument As New PR_ReportC1Report()
        PrintDocument.m_ReportIndex = 11
        If PrintDocument.ShowDialog() = DialogResult.OK Then
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Control plus B prints the blank form. The test uses And on both Booleans, so both must be
    ''' true.
    ''' </summary>
    Private Sub PR_W2Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' CTRL + B Form W2 in mẫu trắng
        If e.Control And e.KeyCode = Keys.B Then
            Print_Form_W2_Blank()
        End If
    End Sub

    Private Sub Print_Form_W2_Blank()
        Dim FontTitle As Font                       'Font tieu de
        Dim FontNomal As Font                       'Font bình thuong
        Dim FontTitle12 As Font                       'Font tieu de
        Dim FontTitle24 As Font

        Dim FontHeader As Font
        Dim m27 As String = ""
        Dim FieldNumber As Integer
        Dim TotalField As Integer
        Dim DistanceField As Integer
        Dim image As Image

        FontNomal = New Font(FontM, 8)
        FontTitle12 = New Font(FontM, 12)
        FontTitle = New Font(FontM, 12)
        FontTitle24 = New Font(FontM, 24)

        FontHeader = New Font(FontM, 20, FontStyle.Bold)

        ' Without this, pages of an earlier print would stay in the document.
        C1PdfDocument1.Clear()
        Dim myReportLocation As RectangleF = C1PdfDocument1.PageRectangle
        Dim myRectangLocation As RectangleF
        ' FieldNumber stays 0, so DistanceField * FieldNumber adds nothing in the branches that
        ' use it. Only the branch for years after 2023 adds DistanceField directly.
        FieldNumber = 0
        TotalField = 2
        DistanceField = 396
        image = Nothing
        image = My.Resources.fw2_l_24

        ' Lay thong diem in bao cao
        Call GetAdjustFormInformation("Print_Form_W2_Blank", x, y)
        ' Tinh trang can chinh x,y cho bao cao can thiet (Left/Top position location)
        myReportLocation.Y = y
        ' The image keeps the page rectangle's X and size, and only its Y is moved to the adjusted
        ' top offset.
        C1PdfDocument1.DrawImage(image, myReportLocation)

        myRectangLocation = C1PdfDocument1.PageRectangle
        Dim format As StringFormat = New StringFormat
        Try
            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            myRectangLocation = New RectangleF(x, y, 1000, 25)

            ' Branches are tested from the newest year down: 2024 takes the first branch, 2022 the
            ' second, 2020 the third, and 2019 or earlier the last.
            If g_Year > 2023 Then
                ' in cong ty
                myRectangLocation.Y = y + 355                   ' start vertical
                myRectangLocation.X = x + 328                   ' start horizonstal
                C1PdfDocument1.DrawString(L024061, FontTitle12, Brushes.Black, myRectangLocation, format)
                ' in Employer ID
                myRectangLocation.Y = y + 348 + DistanceField   ' start vertical
                ' For a year after 2023 with y = 10, the company line is drawn at Y 365 and the
                ' employer ID at 10 + 348 + 396 = 754, one DistanceField further down the page.
                myRectangLocation.X = x + 328                   ' start horizonstal
                C1PdfDocument1.DrawString(L024062, FontTitle12, Brushes.Black, myRectangLocation, format)
            ElseIf g_Year > 2020 Then
                ' in nam
                myRectangLocation.Y = y + 335 + DistanceField * FieldNumber   ' start vertical    
                myRectangLocation.X = x + 290                   ' start horizonstal
                C1PdfDocument1.DrawString(g_Year, FontHeader, Brushes.Black, myRectangLocation, format)
                ' in cong ty
                myRectangLocation.Y = y + 351 + DistanceField * FieldNumber  ' start vertical    
                myRectangLocation.X = x + 293                   ' start horizonstal
                C1PdfDocument1.DrawString(L024049, FontTitle12, Brushes.Black, myRectangLocation, format)
            ElseIf g_Year > 2019 Then
                ' in cong ty
                myRectangLocation.Y = y + 348 + DistanceField * FieldNumber     ' start vertical    
                myRectangLocation.X = x + 325                   ' start horizonstal
                C1PdfDocument1.DrawString(L024049, FontTitle12, Brushes.Black, myRectangLocation, format)
            Else
                ' in nam
                myRectangLocation.Y = y + 335 + DistanceField * FieldNumber   ' start vertical    
                myRectangLocation.X = x + 290                   ' start horizonstal
                C1PdfDocument1.DrawString(g_Year, FontTitle24, Brushes.Black, myRectangLocation, format)
                ' in cong ty
                myRectangLocation.Y = y + 355 + DistanceField * FieldNumber   ' start vertical    
                myRectangLocation.X = x + 310                   ' start horizonstal
                C1PdfDocument1.DrawString(L024049, FontTitle12, Brushes.Black, myRectangLocation, format)
                'in nam, thang, ngay
                myRectangLocation.Y = y + 365 + DistanceField * FieldNumber   ' start vertical    
                myRectangLocation.X = x + 439                   ' start horizonstal
                ' Mid takes characters 3 and 4 of the year, so 2019 gives "19", which is followed
                ' by placeholder dashes.
                m27 = L024063 + Mid(g_Year.ToString, 3, 2) + "-...-..."
                C1PdfDocument1.DrawString(m27, FontNomal, Brushes.Black, myRectangLocation, format)
            End If

        Catch ex As Exception
            ' Exit Sub does not skip Finally, so after a drawing failure whatever was drawn so far
            ' is still saved and opened.
            MsgBox(L024064 & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        Finally

            Dim strFilePath As String
            Dim strTexFile As String

            strFilePath = g_strDatabasePath & g_strMyCompanyID & L024065
            strTexFile = strFilePath & L000482

            ' The file is saved, opened through StartAndWaitProcess, and then deleted if it still
            ' exists, so no copy is left on disk once this method returns.
            C1PdfDocument1.Save(strTexFile)
            StartAndWaitProcess(strTexFile)
            If System.IO.File.Exists(strTexFile) Then
                My.Computer.FileSystem.DeleteFile(strTexFile)
            End If
            ' Fonts, format and image are disposed here so they are released on both the normal
            ' path and the error path.
            FontNomal.Dispose()
            FontTitle12.Dispose()
            FontTitle.Dispose()
            FontTitle24.Dispose()
            FontHeader.Dispose()
            format.Dispose()
            image.Dispose()
        End Try
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        ' CheckState converts to Boolean: Unchecked gives False, while Checked and Indeterminate
        ' both give True.
        Check_Uncheck_All_Column(CheckBox2.CheckState)
    End Sub
    Private Sub Check_Uncheck_All_Column(ByVal Key As Boolean)
        Dim i As Int32
        ' The loop starts after the fixed rows, so header cells are left untouched. With no data
        ' rows the loop does nothing.
        For i = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
            C1FlexGrid1.Item(i, 2) = Key
        Next i
    End Sub

End Class
