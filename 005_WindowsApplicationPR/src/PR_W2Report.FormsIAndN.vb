Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports WELSANOR.MainSecurityManager
Imports System.Data.SqlClient
Imports C1.Win.C1Command
Imports C1.C1Pdf
Imports C1.Win.C1BarCode

Partial Class PR_W2Report
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub Print_Form_W2_I()
        Dim i As Integer = 0
        Dim sStr As String
        Dim bImage As System.Drawing.Bitmap
        Dim bFirst As Boolean = True
        bImage = My.Resources.fw2_i_25
        Dim MyImage As System.Drawing.Image = bImage
        ' The first background is drawn before the loop, so the current page carries the form even
        ' when no grid row qualifies.
        C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle  'tạo vùng in
        Dim sf As New StringFormat
        Dim securitymn As New WELSANOR.MainSecurityManager
        Try
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            Dim Db = New MyDatabaseContext(Utility.g_strConnectionString)
            ' rect starts at the x,y offset as one 1000 by 25 line, and each new page resets it to
            ' this origin.
            rect.X = Me.x
            rect.Y = Me.y
            rect.Width = 1000
            rect.Height = 25
            Dim dep_id_r As Long = 0

            For r As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Only visible rows with a true value in column 2 count. For example, three such
                ' rows give three pages, because the first row uses the page that is already open.
                If C1FlexGrid1.Rows(r).Visible = True AndAlso C1FlexGrid1(r, 2) Then
                    ' bFirst keeps the first qualifying row on the existing page instead of adding
                    ' an empty one.
                    If bFirst = False Then
                        C1PdfDocument1.NewPage()

                        rect.X = Me.x
                        rect.Y = Me.y
                        rect.Width = 1000
                        rect.Height = 25
                        C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
                    End If
                    bFirst = False
                End If
            Next
        Catch ex As Exception
            ' Errors are shown and swallowed, so pages added before the failure stay in the
            ' document.
            MsgBox("Print_Empl_IV" & ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            ' This runs on success and on error alike, handing both objects to m_PrintResources
            ' instead of disposing them here.
            m_PrintResources.AddRange(New IDisposable() {MyImage, sf})
        End Try
    End Sub
    Private Sub Print_Form_W2_N()
        Dim i As Integer = 0
        Dim sStr As String
        Dim bImage As System.Drawing.Bitmap
        Dim bFirst As Boolean = True
        bImage = My.Resources.fw2_n_25
        Dim MyImage As System.Drawing.Image = bImage
        C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle  'tạo vùng in
        Dim sf As New StringFormat
        Dim securitymn As New WELSANOR.MainSecurityManager
        Try
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            Dim Db = New MyDatabaseContext(Utility.g_strConnectionString)
            rect.X = Me.x
            rect.Y = Me.y
            rect.Width = 1000
            rect.Height = 25
            Dim dep_id_r As Long = 0

            For r As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(r).Visible = True AndAlso C1FlexGrid1(r, 2) Then
                    If bFirst = False Then
                        C1PdfDocument1.NewPage()

                        rect.X = Me.x
                        rect.Y = Me.y
                        rect.Width = 1000
                        rect.Height = 25
                        C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
                    End If
                    bFirst = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Print_Empl_IV" & ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            m_PrintResources.AddRange(New IDisposable() {MyImage, sf})
        End Try
    End Sub
End Class
