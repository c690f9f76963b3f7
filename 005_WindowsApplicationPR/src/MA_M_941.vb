' Fills a one-page quarterly form from company details and the current quarter's state withholding
' totals, then writes the same values over a background image into a PDF. Loading the form fills
' the text boxes through RetrieveInfomation, and printing reads those boxes back, so the boxes are
' the only state the two paths share. PrintReport saves the PDF under the company's database
' folder, hands it to StartAndWaitProcess, and deletes it afterwards.
Imports C1.Win.C1Input
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports System.Data.OleDb

Friend Class MA_M_941
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub MA_M_941_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim hstb As New Hashtable

        RetrieveCompanyInfomation(hstb)

        ' The hashtable is keyed by integers; key 4 is never read, and a missing key leaves its
        ' box empty.
        TextBox1.Text = hstb(1) 'Company name
        TextBox2.Text = hstb(2)  'Address 1
        TextBox3.Text = hstb(3)  'Address 2
        TextBox4.Text = hstb(5) & ", " & hstb(6) & ", " & hstb(7)
        TextBox5.Text = hstb(0)     'ID number

        Dim startMonth As Date, endMonth As Date
        ' g_Quarter must be 1 to 4, or the Date constructor throws; for quarter 2 the start is
        ' April 1.
        startMonth = New Date(g_Year, (g_Quarter * 3) - 2, 1) 'first month of quarter
        endMonth = New Date(startMonth.Year, startMonth.Month + 2, 1) 'last month of quarter
        ' Moving one month past the quarter's last month and stepping back a day gives its last
        ' day, so quarter 2 runs from April 1 to June 30.
        endMonth = endMonth.AddMonths(1).AddDays(-1)

        TextBox6.Text = endMonth.ToShortDateString 'End of Qtr

        TextBox7.Text = GetNumberOfEmployeesSubjecttoSWTForState(startMonth, endMonth, g_strState)

        Dim subjectToFedSWT As Decimal
        subjectToFedSWT = 0
        subjectToFedSWT = Convert.ToDecimal(GetStateDeductionAmountExept1099(startMonth, endMonth, g_strState, PR_DeductionDefault._StateWT))
        TextBox8.Text = FormatNumber(subjectToFedSWT, 2)

        ' Only TextBox8 is computed; TextBox9, 11 and 12 are fixed at zero, and TextBox10 and 13
        ' copy TextBox8.
        TextBox9.Text = "0.00"
        TextBox10.Text = TextBox8.Text

        TextBox11.Text = "0.00"
        TextBox12.Text = "0.00"

        TextBox13.Text = TextBox8.Text
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim fo As Font, Scale1 As Single, Scale2 As Single, FileName As String, myimage As Image
        Dim rc As RectangleF, sf As StringFormat


        fo = New Font("Arial", 11)

        ' The PDF is a temporary file named PRT.pdf, so each print overwrites the previous one.
        Dim strPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        FileName = strPath & "PRT.pdf"

        Dim X1 As Integer = 0
        Dim Y1 As Integer = 0

        ' Form coordinates are shrunk to page coordinates, X by 0.725 and Y by 0.7, so a box at
        ' (200, 100) prints at (145, 70).
        Scale1 = 0.725F
        Scale2 = 0.7F

        'create a rectangle
        rc = C1PdfDocument1.PageRectangle


        'create the format object
        sf = New StringFormat

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        myimage = My.Resources.MA_M_941

        Try
            ' The form image fills the whole page, and the text drawn after it lands on top.
            C1PdfDocument1.DrawImage(myimage, C1PdfDocument1.PageRectangle)

            'canh giu theo phuong thang dung
            sf.LineAlignment = StringAlignment.Center

            'canh le trai
            sf.Alignment = StringAlignment.Near

            ' This first group is left-aligned in wide rectangles, so long names and addresses are
            ' not clipped.
            rc = New RectangleF(X1, Y1, 1000, 25)

            rc.Y = Y1 + (TextBox7.Location.Y * Scale2)
            rc.X = X1 + (TextBox7.Location.X * Scale1)
            C1PdfDocument1.DrawString(TextBox7.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox5.Location.Y * Scale2)
            rc.X = X1 + (TextBox5.Location.X * Scale1)
            C1PdfDocument1.DrawString(TextBox5.Text, fo, Brushes.Black, rc, sf)

            ' The date shares TextBox5's row; its text came from ToShortDateString, so CDate
            ' parses it back under the same culture.
            rc.X = X1 + (TextBox6.Location.X * Scale1)
            C1PdfDocument1.DrawString(Format(CDate(TextBox6.Text), "MM/dd/yyyy"), fo, Brushes.Black, rc, sf)

            ' TextBox2 to 4 keep this X and change only Y, stacking the address under the company
            ' name.
            rc.X = X1 + (TextBox1.Location.X * Scale1)
            rc.Y = Y1 + (TextBox1.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox1.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox2.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox2.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox3.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox3.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox4.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox4.Text, fo, Brushes.Black, rc, sf)

            Y1 = 0
            X1 = 0
            ' The amounts are right-aligned in 85-wide rectangles that all use TextBox8's X, so
            ' their decimal points line up.
            rc = New RectangleF(X1, Y1, 85, 25)
            sf.Alignment = StringAlignment.Far

            rc.X = X1 + (TextBox8.Location.X * Scale1)
            rc.Y = Y1 + (TextBox8.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox8.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox9.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox9.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox10.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox10.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox11.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox11.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox12.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox12.Text, fo, Brushes.Black, rc, sf)

            rc.Y = Y1 + (TextBox13.Location.Y * Scale2)
            C1PdfDocument1.DrawString(TextBox13.Text, fo, Brushes.Black, rc, sf)


            C1PdfDocument1.Save(FileName)

            StartAndWaitProcess(FileName)
        Catch ex As Exception
            MsgBox("Print Error " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This runs even after a failure, once StartAndWaitProcess returns, so a saved PDF
            ' never stays in the company folder.
            If IO.File.Exists(FileName) Then My.Computer.FileSystem.DeleteFile(FileName)
        End Try
    End Sub


End Class
