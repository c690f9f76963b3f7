' Hosts a report preview with page navigation and a print path. PrintReport asks ShowPrintMenu for
' a choice. ShowPrintMenu fills a print dialog from the report's current printer and page
' settings, stops the report controller while the dialog is open, then writes the user's choices
' back into the report settings. Both fields are typed Object, so every call on reportController
' is bound at run time, and a missing member fails only when that line runs.
Imports MelneRex.MelneRex
Imports System.IO
Imports abr.aax.APP

Namespace Global.PrintPreview
Friend Class PrintPreviewForm


    Private currentInstance As Object
    Private reportController As Object

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Restarts the controller, which ShowPrintMenu stops before showing its dialog.
    ''' </summary>
    Private Sub OnToolBarButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Me.reportController.Start()
    End Sub

    ''' <summary>
    ''' Only the "cancel" and "fast" results are acted on; any other value returned by ShowPrintMenu
    ''' falls through without printing.
    ''' </summary>
    Private Sub PrintReport(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim print As String = Me.ShowPrintMenu
        If print = "cancel" Then Exit Sub

        If print = "fast" Then
            ' Prints every page, from 1 to the report's page count, on the printer name that
            ' ShowPrintMenu has just stored.
            Me.Report.RenderToPrinter(Me.Report.PrintSettings.PrinterSettings.PrinterName, 1, Me.Report.Pages.Count)
        End If
    End Sub
    Private Sub GoToFirstPage(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.PreviewPane.FirstPage()
    End Sub

    Private Sub GoToPreviousPage(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.PreviewPane.PreviousPage()
    End Sub

    Private Sub GoToNextPage(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.PreviewPane.NextPage()
    End Sub

    Private Sub GoToLastPage(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.PreviewPane.LastPage()
    End Sub

    Private Function ShowPrintMenu() As String

        ' Each open form whose name is not "aqk" (ignoring case) is minimized while the dialog is
        ' up; only the cancel branch below restores them.
        For Each foundForm As Form In My.Application.OpenForms
            If System.String.Compare(foundForm.Name, "aqk", System.StringComparison.OrdinalIgnoreCase) <> 0 Then
                foundForm.WindowState = Windows.Forms.FormWindowState.Minimized
            End If
        Next

        Using frm As New dlg_PrintMenu

            ' Duplex starts checked only when the printer is not simplex and is not the PDF
            ' printer; for example, the PDF printer set to vertical duplex leaves it unchecked.
            Dim b As Boolean = (Me.Report.PrintSettings.PrinterSettings.Duplex <> Printing.Duplex.Simplex)
            If b = True Then
                b = (System.String.Compare(Me.Report.PrintSettings.PrinterSettings.PrinterName, "Microsoft Print to PDF", System.StringComparison.OrdinalIgnoreCase) <> 0)
            End If
            frm.rdobtnDuplex.Checked = b

            ' Both branches read row 0, so the source table must hold at least one row or this
            ' throws.
            b = Me.reportController.IsAbr20ScreenReport
            If b = True Then
                frm.rdobtnCompanyLogo.Checked = (y2k.IsNullObject(Me.reportController.m_DS.Tables("abr20").Rows(0).Item("abr20_lt")))
            Else
                frm.rdobtnCompanyLogo.Checked = (Bootstrap.Bootstrap.leu.Tables("abr30").Rows(0).Item("abr30_si") <> Constants.cB_True)
            End If
            frm.rdobtnCompanyName.Checked = Not frm.rdobtnCompanyLogo.Checked
            frm.rdobtnPortrait.Checked = (Me.Report.Page.Layout.Orientation = Printing.PageOrientation.Portrait)
            frm.rdobtnLandscape.Checked = Not frm.rdobtnPortrait.Checked

            frm.m_prn = Me.Report.PrintSettings.PrinterSettings.PrinterName
            frm.m_paging = Me.Report.PrintSettings.PrinterSettings.PageSettings.PaperSource.ToString
            ' The busy flag and Stop are set before the modal dialog opens, so the controller
            ' stays paused while the user picks options.
            Me.reportController.MouseIsBusy = True
            Me.reportController.Stop()

            Dim result As DialogResult = frm.ShowDialog

            If result = Windows.Forms.DialogResult.Cancel Then
                For Each foundForm As Form In My.Application.OpenForms
                    If System.String.Compare(foundForm.Name, "aqk", System.StringComparison.OrdinalIgnoreCase) <> 0 Then
                        foundForm.WindowState = Windows.Forms.FormWindowState.Normal
                    End If
                Next
                Return "cancel"
            End If

            Me.Report.PrintSettings.PrinterSettings.PrinterName = frm.m_prn
            ' The spinner value is written to both copy settings; the second setting takes a
            ' Short, so the value is cast to fit.
            Me.Report.PrintSettings.PrinterSettings.PageSettings.Copies = frm.UpDown1.Value
            Me.Report.PrintSettings.PrinterSettings.Copies = CType(frm.UpDown1.Value, Short)

            If frm.rdobtnDuplex.Checked = True Then
                Me.Report.PrintSettings.PrinterSettings.Duplex = Printing.Duplex.Vertical
            Else
                Me.Report.PrintSettings.PrinterSettings.Duplex = Printing.Duplex.Simplex
            End If
            Me.Report.Page.Layout.Orientation = CType(IIf(frm.rdobtnPortrait.Checked = True, Printing.PageOrientation.Portrait, Printing.PageOrientation.Landscape), Printing.PageOrientation)

            ' After each accepted dialog the paper source is forced to Custom, whatever the
            ' printer had before.
            Me.Report.PrintSettings.PrinterSettings.PageSettings.PaperSource.RawKind = Printing.PaperSourceKind.Custom
            Return Bootstrap.Bootstrap.bqh
        End Using
        Return Nothing
    End Function

    Private Sub LoadLayout(ByVal file_name As String)
        'Open a file containing a layout as an xml string
        Dim b() As Byte = System.IO.File.ReadAllBytes(file_name)
        Me.Report.Load(b, "C1Report")
    End Sub

    Private Sub BindTable(ByRef dt As DataTable)
    End Sub

End Class
End Namespace
