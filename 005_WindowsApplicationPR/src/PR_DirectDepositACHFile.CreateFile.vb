Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Object
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Text

Partial Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "   Private Variables  "
#End Region

    ''' <summary>
    ''' CreateACHFile catches its own errors and leaves the text empty, so the save and the report
    ''' are skipped after a failed build.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        Dim strReturnPath As String

        strReturnPath = My.Computer.FileSystem.SpecialDirectories.Desktop + g_strACHFileName + g_strMyCompanyID + "_" + Format(Now, "ddMMMyyyy") + ".TXT"
        ' Cleared first so that a build that fails before the header does not save the text from
        ' the previous run.
        ACHFileText.Text = String.Empty

        'build the ACH file text
        CreateACHFile()
        If ACHFileText.Text = String.Empty Then
            Exit Sub
        End If

        'save the ACH file to the desktop
        SaveACHFile(strReturnPath)

        'print the report
        PrintACHReport(strReturnPath)

    End Sub

    Private Sub PrintACHReport(ByVal strACHFilePath As String)
        Dim rptPrintDocument As PR_ReportC1PrintDocument
        Dim strReportParameters As String

        Try
            strReportParameters = String.Empty
            rptPrintDocument = New PR_ReportC1PrintDocument
            'pass the flexgrid for the report so we can copy from flexgrid to flexgrid
            'rather than from flexgrid to datatable to flexgrid
            rptPrintDocument.fgTemp1 = C1FlexGrid4
            rptPrintDocument.fgTemp2 = C1FlexGrid2

            'set the report index to the associated numeric criteria
            '66 Direct Deposit ACH File
            g_ReportIndex = 66

            ' Build String for Report Parameters
            strReportParameters = c1DateEdit1.Text + "|" + "Name of Bank" + "|" + strNameOfBank + "|" + "Routing/Transit Number" + "|" + strRoutingOrTransitNumber + "|" + "Account Number" + "|" + strAccountNumber _
            + "|" + strACHFilePath _
            + "|"

            ' Set Global Report Parameters
            g_strReportParameters = strReportParameters

            ' Show the report
            If rptPrintDocument.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            End If
            rptPrintDocument.Dispose()
        Catch ex As Exception
            MsgBox("Error displaying report." + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites any existing file and writes ASCII. WriteLine adds one line break after the final
    ''' line.
    ''' </summary>
    Private Sub SaveACHFile(ByVal strACHFilePath As String)
        Using newFile As System.IO.StreamWriter = New System.IO.StreamWriter(strACHFilePath, False, Encoding.ASCII)
            newFile.WriteLine(ACHFileText.Text)
        End Using
    End Sub


    ''' <summary>
    ''' Only columns 0 to 2 can be edited; all later columns are display only.
    ''' </summary>
    Private Sub C1FlexGrid1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        If e.Col > 2 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub C1FlexGrid2_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid2.BeforeEdit
        If e.Col > 2 Then
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Builds the whole transfer file into ACHFileText: a file header, an employee batch, a tax
    ''' deposit batch, the file control record and all-9 filler lines, one record a line (the
    ''' block count counts each record as a line). Either batch is left out when
    ''' its grid has no checked row. Errors are shown in a message and not rethrown.
    ''' </summary>
    Private Sub CreateACHFile()
        Dim x1, x2, x3, x4, x5, x6, x7 As String
        x1 = String.Empty   ' business name
        x2 = String.Empty   ' direct deposit name used in the batch headers
        x3 = String.Empty   ' Federal ein number
        x4 = String.Empty   ' immediate destination routing number
        x5 = String.Empty   ' immediate origin number
        x6 = String.Empty   ' first 8 digits of the immediate destination routing number
        x7 = String.Empty   ' name of the bank
        Dim x9, x10, x11, x12 As String
        x9 = String.Empty  ' receiving company name (company name)
        x10 = String.Empty  'override business name in case different bank needs different names
        x11 = String.Empty  'override Origin number
        x12 = String.Empty  'override ODFI (sender's dfi) Routing number
        Dim fed As String = String.Empty   ' Federal reserve number for ODFI (sender's dfi)
        Dim altID As String = String.Empty   ' Alternative companyId to be used in ACH file

        Dim strCriteria As String = String.Empty

        Dim netPayAmount As Decimal = 0.0   ' entry hash of the current batch
        Dim TotalDebit As Long = 0   ' total amount of the current batch
        Dim EntryHashTotal As Decimal = 0.0   ' entry hash of the whole file
        Dim NonImportedDeductions As Long = 0   ' total amount of the whole file
        Dim TotalLines As Long = 0   ' entry and addenda count of the whole file
        Dim EmployeeCount As Long = 0   ' batch count
        Dim BlockCount As Long = 1      ' starts at one because of the file header line and increases as more lines are added
        Dim NumberOfLines As Long = 0   ' block count written to the file control record
        Dim EntryLineCount As Long = 3   ' entry and addenda count of the current batch
        Dim wsPrenoteText As String = String.Empty
        Dim PadLines As Integer = 0

        Try

            Using db As New MyDatabaseContext(g_strConnectionString)
                Dim results = db.Main_BusinessInfo
                Dim qryBusinessInfo = (From b In results
                                       Where b.Id = 1).FirstOrDefault

                'default business info parameters
                If qryBusinessInfo IsNot Nothing Then
                    ' Adding "" turns a Nothing column into an empty string, so the later Mid,
                    ' PadLeft and Replace calls do not fail on null fields.
                    With qryBusinessInfo
                        x1 = RemoveSpecialCharacters(.BusinessName + "", False)
                        x2 = RemoveSpecialCharacters(.DirectDepositName + "", False)
                        x3 = RemoveSpecialCharacters(.FederalID + "", False)
                        strNameOfBank = RemoveSpecialCharacters(.NameOfBank + "", False)
                        strRoutingOrTransitNumber = .RoutingOrTransitNumber + ""
                        strAccountNumber = .AccountNumber + ""
                        x10 = RemoveSpecialCharacters(.OverrideOriginName + "", False)
                        x11 = .OverrideOriginNumber + ""
                        x12 = .OverrideRoutingOrTransitNumber + ""
                        fed = .FederalReserveNumber + ""
                        altID = RemoveSpecialCharacters(.AlternativeCompanyID + "", False)
                    End With
                End If


                ' choose Origin number and receiving DFI from override variables if chosen
                If blnField2 Then  ' Origin Number is from Federal Reserve Number
                    x4 = fed
                Else                                                                        ' not from Federal Reserve so from override variable if chosen
                    ' IIf evaluates both branches, which is harmless here because both are plain
                    ' strings.
                    x4 = IIf(blnField6, x12, strRoutingOrTransitNumber)
                End If

                If blnField5 Then  ' Receiving DFI from Alternative CompanyID
                    x5 = altID
                Else
                    If blnField1 Then                                                        ' from the TIN
                        x5 = Trim(Replace(x3, "-", ""))
                    Else
                        x5 = IIf(blnField6, x11, strRoutingOrTransitNumber)
                    End If
                End If

                ' Mid returns the whole string when it is shorter than 8 characters, and an empty
                ' string when x4 is empty.
                x6 = Mid(x4 + "", 1, 8)  ' only chose the first 8 digits
                x7 = strNameOfBank
                x9 = IIf(blnField4, x10, x1)       ' use override name if it exists, else default to business name from main variables

                ' file header record
                ACHFileText.Text = "101 " + x4.PadLeft(10) + x5.PadLeft(10) + Format(Now, "yyMMdd") + Format(Now, "HHmm") + "A094101" + Mid(x7, 1, 23).PadRight(23) + Mid(x9, 1, 23).PadRight(23) + Space(8) + vbCrLf
                BlockCount = BlockCount + 1

                ' employee batch
                If C1FlexGrid1.Rows.Count > 1 AndAlso ValidateEmployeeEntries() Then

                    ' This counter is both the batch number in the header and the batch count in
                    ' the file control record. The tax batch becomes batch 2, or batch 1 when no
                    ' employee batch is written.
                    EmployeeCount = EmployeeCount + 1
                    strCriteria = IIf(blnField7, altID, x3)
                    wsPrenoteText = "6"
                    wsPrenoteText = wsPrenoteText & IIf(blnField3, "27", "22")

                    ACHFileText.Text = ACHFileText.Text + wsPrenoteText + Mid(x2, 1, 16).PadRight(16) + "-" + Space(13) + strCriteria.PadLeft(9) + "EAH" + Format(CDate(c1DateEdit1.Value), "MMddyy") + Format(CDate(c1DateEdit1.Value), "MMddyy") + Space(3) + "1" + x6 + EmployeeCount.ToString.PadLeft(7) + vbCrLf
                    BlockCount = BlockCount + 1

                    EmployeeACHInformation(EntryLineCount, netPayAmount, TotalDebit, BlockCount, x6)
                    ' for Prenote=True add the offsetting entry
                    If blnField3 Then
                        ' Offsetting entry against the company's own account, written only when
                        ' blnField3 is set.
                        ACHFileText.Text = ACHFileText.Text + "7 " + "   " + strRoutingOrTransitNumber + strAccountNumber.PadRight(17) + Format(TotalDebit, "#######0.00") + strRoutingOrTransitNumber.PadRight(15) + Mid(x1, 1, 22).PadRight(22) + "      " + "    " + "1" + x6 + Format(EntryLineCount, "0000000") + vbCrLf
                        ' The offsetting entry also adds the first 8 digits of the company routing
                        ' number to the entry hash.
                        netPayAmount = netPayAmount + Val(Mid(strRoutingOrTransitNumber, 1, 8))
                        EntryLineCount = EntryLineCount - 2
                        BlockCount = BlockCount + 1
                    Else
                        ' EntryLineCount started at 3. Taking 3 back leaves the entry count; with
                        ' the offsetting entry only 2 is taken back, so that entry is counted too.
                        EntryLineCount = EntryLineCount - 3
                    End If
                    TotalLines = TotalLines + EntryLineCount
                    NonImportedDeductions = NonImportedDeductions + TotalDebit

                    ' batch control record
                    wsPrenoteText = "8"
                    ' Must match the code written in this batch's header line.
                    wsPrenoteText = wsPrenoteText & IIf(blnField3, "27", "22")
                    wsPrenoteText = wsPrenoteText + Format(EntryLineCount, "00000000")
                    wsPrenoteText = wsPrenoteText + Format(netPayAmount, "0000000000")
                    EntryHashTotal = EntryHashTotal + netPayAmount

                    ' Without the offsetting entry, the first total field is filled with zeros.
                    If blnField3 Then
                        wsPrenoteText = wsPrenoteText + Format(TotalDebit, "0000000000")
                    Else
                        wsPrenoteText = wsPrenoteText + StrDup(12, "0")
                    End If
                    wsPrenoteText = wsPrenoteText + Format(TotalDebit, "0000000000")
                    wsPrenoteText = wsPrenoteText + "             "
                    wsPrenoteText = wsPrenoteText & IIf(blnField7, altID.PadRight(9), x3.PadRight(9))
                    ACHFileText.Text = ACHFileText.Text + wsPrenoteText + Space(25) + x6 + "1" + vbCrLf
                    BlockCount = BlockCount + 1

                End If

                ' tax deposit batch (Company level records)
                If C1FlexGrid2.Rows.Count > 1 AndAlso ValidateTaxDepositEntries() Then

                    EmployeeCount = EmployeeCount + 1
                    ' Reset so the employee batch's hash and total do not carry into the tax
                    ' batch.
                    netPayAmount = 0.0
                    TotalDebit = 0
                    strCriteria = IIf(blnField7, altID, x3)

                    wsPrenoteText = "6"
                    wsPrenoteText = wsPrenoteText & IIf(blnField3, "27", "22")
                    ACHFileText.Text = ACHFileText.Text + wsPrenoteText + Mid(x2, 1, 16).PadRight(16) + "-" + Space(13) + strCriteria.PadLeft(9) + "EAH" + Format(CDate(c1DateEdit1.Value), "MMddyy") + Format(CDate(c1DateEdit1.Value), "MMddyy") + Space(3) + "1" + x6 + EmployeeCount.ToString.PadLeft(7) + vbCrLf
                    BlockCount = BlockCount + 1

                    ' Starts at 1, and the counts below depend on that start.
                    Dim tmp_totalSubLines As Long = 1
                    ' Create tax deposit records
                    TaxDepositACHInformation(tmp_totalSubLines, netPayAmount, BlockCount, TotalDebit, x6, x9, x3)

                    ' for Prenote=True add the offsetting entry
                    If blnField3 Then
                        ACHFileText.Text = ACHFileText.Text + "7 " + "   " + strRoutingOrTransitNumber + strAccountNumber.PadRight(17) + Format(TotalDebit, "#######0.00") + strRoutingOrTransitNumber.PadRight(15) + Mid(x1, 1, 22).PadRight(22) + "      " + "    " + "1" + x6 + Format(tmp_totalSubLines, "0000000") + vbCrLf
                        netPayAmount = netPayAmount + Val(Mid(strRoutingOrTransitNumber, 1, 8))  'we have to calculate different entry hash if prenote
                        ' For example, if tmp_totalSubLines ends at 4, the count is 7 with the
                        ' offsetting entry and 6 without it.
                        EntryLineCount = 2 * tmp_totalSubLines - 1
                        BlockCount = BlockCount + 1
                    Else
                        EntryLineCount = 2 * tmp_totalSubLines - 2
                    End If
                    TotalLines = TotalLines + EntryLineCount

                    ' batch control record
                    wsPrenoteText = "8"
                    wsPrenoteText = wsPrenoteText & IIf(blnField3, "27", "22")
                    wsPrenoteText = wsPrenoteText + Format(EntryLineCount, "00000000")
                    wsPrenoteText = wsPrenoteText + Format(netPayAmount, "0000000000")
                    EntryHashTotal = EntryHashTotal + netPayAmount

                    If blnField3 Then
                        wsPrenoteText = wsPrenoteText + Format(TotalDebit, "0000000000")
                    Else
                        wsPrenoteText = wsPrenoteText + StrDup(12, "0")
                    End If
                    wsPrenoteText = wsPrenoteText + Format(TotalDebit, "0000000000")
                    NonImportedDeductions = NonImportedDeductions + TotalDebit
                    wsPrenoteText = wsPrenoteText + "             "
                    wsPrenoteText = wsPrenoteText & IIf(blnField7, altID.PadRight(9), x3.PadRight(9))
                    ACHFileText.Text = ACHFileText.Text + wsPrenoteText + Space(25) + x6 + "1" + vbCrLf
                    BlockCount = BlockCount + 1
                End If

                ' BlockCount already includes the file control record here. Example: 9 records
                ' give NumberOfLines 1 and PadLines 1, so the file has 10 lines.
                If BlockCount Mod 10 > 0 Then
                    NumberOfLines = Int(BlockCount / 10) + 1
                    PadLines = 10 - (BlockCount Mod 10)
                Else
                    ' On an exact multiple of 10, blnField8 adds one more full block of 10 filler
                    ' lines. NumberOfLines counts that extra block.
                    If blnField8 Then
                        NumberOfLines = Int(BlockCount / 10) + 1
                        PadLines = 10
                    Else
                        NumberOfLines = Int(BlockCount / 10)
                        PadLines = 0
                    End If
                End If

                'to generate the footer (file control record)
                wsPrenoteText = "9" + "000001" + Format(EmployeeCount, "000000") + Format(NumberOfLines, "000000") + Format(TotalLines, "00000000") + Format(EntryHashTotal, "0000000000")

                If blnField3 Then
                    wsPrenoteText = wsPrenoteText + Format(NonImportedDeductions, "000000000000")
                Else
                    wsPrenoteText = wsPrenoteText + StrDup(12, "0")
                End If
                wsPrenoteText = wsPrenoteText + Format(NonImportedDeductions, "000000000000")
                ACHFileText.Text = ACHFileText.Text + wsPrenoteText + Space(39) + vbCrLf
                ' NumberOfLines and PadLines are already fixed at this point, so this increment
                ' does not change them.
                BlockCount = BlockCount + 1

                For i As Integer = 1 To PadLines
                    ' The last filler line has no line break because WriteLine in SaveACHFile adds
                    ' one.
                    If i = PadLines Then
                        ACHFileText.Text = ACHFileText.Text + StrDup(94, "9")
                    Else
                        ACHFileText.Text = ACHFileText.Text + StrDup(94, "9") + vbCrLf
                    End If
                Next

            End Using

        Catch ex As Exception
            ACHFileText.Text = String.Empty
            AMEMessageBoxShow(0, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Row 0 is the header row. A Nothing or False cell in column 2 counts as unchecked.
    ''' </summary>
    Private Function ValidateEmployeeEntries() As Boolean
        Dim blnFoundOne As Boolean = False

        For i As Integer = 1 To C1FlexGrid1.Rows.Count - 1
            If C1FlexGrid1(i, 2) Then
                blnFoundOne = True
                Exit For
            End If
        Next
        Return blnFoundOne
    End Function

    ''' <summary>
    ''' Same check as ValidateEmployeeEntries, but the tax grid keeps its check mark in column 1.
    ''' </summary>
    Private Function ValidateTaxDepositEntries() As Boolean
        Dim blnFoundOne As Boolean = False

        For i As Integer = 1 To C1FlexGrid2.Rows.Count - 1
            If C1FlexGrid2(i, 1) Then
                blnFoundOne = True
                Exit For
            End If
        Next
        Return blnFoundOne
    End Function

End Class
