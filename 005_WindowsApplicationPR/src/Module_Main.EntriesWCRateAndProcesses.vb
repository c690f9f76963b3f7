Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.Linq
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient

Partial Module Module_Main
    Friend Sub SetPayrollEntriesNewWCRate(dblOldRate As Decimal, dblNewRate As Decimal, datDate1 As Date, datDate2 As Date, Optional ByVal strEmployeeID As String = "")

        'To verify any discrepancies in PayModified or WCRate on pay entries

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim qFound
            ' An empty employee ID means every employee. Both branches keep only CheckType 2
            ' entries at the old rate, with check dates inclusive at both ends.
            If strEmployeeID.Length <> 0 Then
                ' ToList runs the query now, so the loop edits entities this context tracks and
                ' saves.
                qFound = db.PR_PayInformation.Where(Function(ck) ck.Main_CheckRegister.PR_EmployeeInfo.EmpID.Equals(strEmployeeID) _
                                                        AndAlso ck.Main_CheckRegister.CheckType.Equals(2) _
                                                        AndAlso ck.WorkCompRate.Equals(dblOldRate) _
                                                        AndAlso (ck.Main_CheckRegister.CheckDate >= datDate1 _
                                                        And ck.Main_CheckRegister.CheckDate <= datDate2)).ToList
            Else

                qFound = db.PR_PayInformation.Where(Function(ck) ck.Main_CheckRegister.CheckType.Equals(2) _
                                                        AndAlso ck.WorkCompRate.Equals(dblOldRate) _
                                                        AndAlso (ck.Main_CheckRegister.CheckDate >= datDate1 _
                                                        And ck.Main_CheckRegister.CheckDate <= datDate2)).ToList
            End If

            For Each itemX In qFound
                ' The property name comes from a runtime lookup and is set by late binding. Each
                ' entry changes only in memory until SubmitChanges below.
                CallByName(itemX,
                    eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96118),
                    CallType.Let,
                    dblNewRate)

            Next
            ' All changed entries are sent in one call. Any exception in this method is caught and
            ' the method returns without passing it on.
            db.SubmitChanges()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Friend Sub GetEmployersRates(ByRef cmbBox As ComboBox)

        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()

        ' New database connection
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Make query faster: Don't enable this below on ctxWindowsForm_PR because it screws up the grid edits for bindings
        db.ObjectTrackingEnabled = False

        ' 1) WCRate
        Dim qry05 = db.PR_EmployeeInfo.OrderBy(Function(ei) ei.WCRate).Select(Function(ic) New With {.WCRate = ic.WCRate, .Rate = ic.WCRate}).Distinct

        If Not qry05 Is Nothing Then
            cmbBox.DataSource = qry05.AsQueryable
            cmbBox.DisplayMember = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96158)
            cmbBox.ValueMember = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96170)
        End If

    End Sub

    Friend Sub GetEmployersPayrollRates(ByRef cmbBox As ComboBox)

        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()

        ' New database connection
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Make query faster: Don't enable this below on ctxWindowsForm_PR because it screws up the grid edits for bindings
        db.ObjectTrackingEnabled = False

        ' 1) WCRate
        Dim qry05 = db.PR_PayInformation.OrderBy(Function(ei) ei.WorkCompRate).Select(Function(p) New With {.WorkCompRate = p.WorkCompRate, .Rate = p.WorkCompRate}).Distinct

        If Not qry05 Is Nothing Then
            cmbBox.DataSource = qry05.AsQueryable
            cmbBox.DisplayMember = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96198)
            cmbBox.ValueMember = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96210)
        End If

    End Sub

    Friend Sub StartAndWaitProcess(ByVal strFile As String)

        If g_blnDefaultAdobeReader Then

            ' If the file does not exist, nothing is shown or printed.
            If File.Exists(strFile) Then
                Using p As New System.Diagnostics.Process
                    With p.StartInfo
                        ' Default adobe reader
                        .FileName = strFile
                        ' The following should display the Adobe document and immediately send it
                        ' to the default printer.
                        If g_blnDefaultPrintDirectlyToPrinter_Setup Then
                            .WindowStyle = Diagnostics.ProcessWindowStyle.Hidden
                            .Verb = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96238)
                            .UseShellExecute = True
                            p.Start()
                            ' The window waits until the viewer accepts input, then pauses a
                            ' second so the print verb can run before the main window is asked to
                            ' close.
                            p.WaitForInputIdle()
                            Thread.Sleep(1000)
                            p.CloseMainWindow()

                        Else
                            ' the following displays the Adobe document but does not print
                            .WindowStyle = Diagnostics.ProcessWindowStyle.Normal ' The following should display the Adobe document but not print
                            p.Start()
                            Thread.Sleep(1000)
                            ' This blocks the calling thread until the viewer is closed.
                            p.WaitForExit()
                            p.Close()
                        End If
                    End With
                End Using
            End If

        Else
            ' Open/Close Pdf Viewer window
            Using f As New PR_PdfView
                f.fileName = strFile
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

                End If
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Frees the fonts, formats and form images a print's pages drew with, once the document is
    ''' saved, and empties the list for the next print.
    ''' </summary>
    Friend Sub DisposePrintResources(ByVal resources As List(Of IDisposable))
        For Each d As IDisposable In resources
            If d IsNot Nothing Then d.Dispose()
        Next
        resources.Clear()
    End Sub

    Friend Sub OpenLocalRatesLimitsSetupScreen()

        Dim frm As New PR_LocalRatesLimitsSetup
        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
        End If

    End Sub

    Friend Function GetNextIdentityNumber(ByVal strTable As String) As Long
        ''''''''Get next unique NY wage plan number ''''''''''''''''''''
        Dim ado As New Module_DatabaseSqlCeAdapter(g_strConnectionString)
        Dim strNextNo As String = String.Empty
        strNextNo = ado.QueryDBForScalar(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96252) & strTable & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(96400))

        ' This conversion throws if the scalar is empty or not numeric.
        Return CType(strNextNo, Long)

    End Function

End Module
