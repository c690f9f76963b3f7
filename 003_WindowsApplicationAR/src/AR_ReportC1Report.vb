Imports System.IO
Imports C1.C1Report

''' <summary>
''' Preview of the reports kept as layout files under ARReports beside the executable:
''' m_ReportIndex picks the layout, which is filled, rendered and shown; the preview prints it or
''' saves it as PDF. Index 0 is the customers' mailing labels.
''' </summary>
Friend Class AR_ReportC1Report
    Public m_ReportIndex As Integer = 0
    ''' <summary>
    ''' Customer Ids to print; an empty list prints every customer.
    ''' </summary>
    Public m_lstSelectedCustomers As List(Of Long) = New List(Of Long)

    Private Sub AR_ReportC1Report_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim appPath As String = My.Application.Info.DirectoryPath

            Select Case m_ReportIndex
                Case 0
                    PrintReport_MailingLabels(appPath)
            End Select

            c1r.Render()
            C1PrintPreviewControl1.Document = c1r
        Catch ex As Exception
            AMEMessageBoxShow(0, AME_Message_Type._Error, "The preview process of the report could not be executed." & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' 00: Customer mailing labels
    Private Sub PrintReport_MailingLabels(ByVal appPath As String)
        c1r.Load(Path.Combine(appPath, "ARReports", "AR_MailingLabels.xml"), "AR_MailingLabels")

        Dim dtLabels As DataTable = ModuleDataTable.GetDataTable(ModuleDataTable.AME_Table._AR_MailingLabelsReport)
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim customers = From c In db.AR_Customers Order By c.CustomerName Select c.Id, c.CustomerName, c.Main_AddressInfo
            For Each c In customers
                If m_lstSelectedCustomers.Count > 0 AndAlso Not m_lstSelectedCustomers.Contains(c.Id) Then Continue For
                Dim a As Main_AddressInfo = If(c.Main_AddressInfo, New Main_AddressInfo)
                dtLabels.Rows.Add(c.CustomerName, a.Address1, a.Address2, (a.City & ", " & a.State & "  " & a.Zip).Trim(","c, " "c))
            Next
        End Using
        c1r.DataSource.Recordset = dtLabels
    End Sub

End Class
