' Builds a zero-amount direct deposit prenote as fixed-width text and saves it to a file on the
' desktop. On load, the form fills a grid with active employees' decrypted bank details and reads
' eight yes/no options from a per-company XML setup file into form fields. When the user clicks
' OK, CreateACHFile composes the records into the ACHFileText box from the company's business
' info, those flags and the checked grid rows. SaveACHFile then writes that text only if it is not
' empty. The flags are filled once in Load, so they are in place before OK can be clicked.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq

Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports ErikEJ.SqlCe
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient

Class PR_DirectDepositPrenote

    ''' <summary>
    ''' Set from the NacaCompany element of the setup file. Like the other seven flags, it stays
    ''' False when the file is absent, and CreateACHFile reads it to choose between alternative
    ''' values.
    ''' </summary>
    Dim blnField1 As Boolean = False
    ''' <summary>
    ''' Set from UseNacaId; when True, the company ID in the first record is the federal reserve
    ''' number.
    ''' </summary>
    Dim blnField2 As Boolean = False
    ''' <summary>
    ''' Set from CreateOffSetEntry; when True, an extra company entry is added and the batch code
    ''' becomes 225 instead of 200.
    ''' </summary>
    Dim blnField3 As Boolean = False
    ''' <summary>
    ''' Set from UseCoDataForOriginator; when True, the override origin name replaces the business
    ''' name.
    ''' </summary>
    Dim blnField4 As Boolean = False
    ''' <summary>
    ''' Set from UseCoAcctforReturn; when True, the alternative company ID fills the second ID field
    ''' of the first record.
    ''' </summary>
    Dim blnField5 As Boolean = False
    ''' <summary>
    ''' Set from UseCoRoutingNumFotReturn; it switches the override routing number and account
    ''' number into the first record's ID fields.
    ''' </summary>
    Dim blnField6 As Boolean = False
    ''' <summary>
    ''' Set from UseCoFedNumForOriginator; when True, the alternative company ID replaces the
    ''' federal ID in the batch and control records.
    ''' </summary>
    Dim blnField7 As Boolean = False
    ''' <summary>
    ''' Set from DontPaddExtraLine; it matters only when the line count is an exact multiple of ten.
    ''' </summary>
    Dim blnField8 As Boolean = False

    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The box is cleared first, so an exception in CreateACHFile, which also clears it, leaves it
    ''' empty and the save is skipped.
    ''' </summary>
    Private Sub ActOk_Click(sender As System.Object, e As System.EventArgs) Handles ActOk.Click
        ACHFileText.Text = String.Empty

        CreateACHFile()
        If ACHFileText.Text <> String.Empty Then
            SaveACHFile()
        End If
    End Sub

    ''' <summary>
    ''' The path is the database folder plus the company ID, an underscore (Chr(95)) and the file
    ''' name. Each flag is True only when its element text is exactly "True".
    ''' </summary>
    Private Sub GetDirectDepositSetupInformation()
        If File.Exists(g_strDatabasePath + g_strMyCompanyID + Chr(95) + "DirectDepositSetup.xml") = True Then
            Dim doc As XDocument = XDocument.Load(g_strDatabasePath + g_strMyCompanyID + Chr(95) + "DirectDepositSetup.xml")

            Dim myelementcollection = From xe2 In doc...<DD_Setup> Select xe2

            For Each ws In myelementcollection
                ' Value on the whole collection returns the first matching element's text, so each
                ' pass assigns the same results. A missing element gives Nothing, which does not
                ' equal "True" and so yields False.
                blnField1 = IIf(myelementcollection.<NacaCompany>.Value = "True", True, False)
                blnField2 = IIf(myelementcollection.<UseNacaId>.Value = "True", True, False)
                blnField3 = IIf(myelementcollection.<CreateOffSetEntry>.Value = "True", True, False)
                blnField4 = IIf(myelementcollection.<UseCoDataForOriginator>.Value = "True", True, False)
                blnField5 = IIf(myelementcollection.<UseCoAcctforReturn>.Value = "True", True, False)
                blnField6 = IIf(myelementcollection.<UseCoRoutingNumFotReturn>.Value = "True", True, False)
                blnField7 = IIf(myelementcollection.<UseCoFedNumForOriginator>.Value = "True", True, False)
                blnField8 = IIf(myelementcollection.<DontPaddExtraLine>.Value = "True", True, False)
            Next
        End If
    End Sub
    Private Sub CreateACHFile()
        Dim strCompanyName As String = String.Empty
        Dim strCompanyDirectDepositAbbrName As String = String.Empty
        Dim strCompanyFendID As String = String.Empty
        Dim strCompanyDescRoutingNum As String = String.Empty
        Dim strCompanyBankName As String = String.Empty
        Dim strCompanyIDForBatchHeader As String = String.Empty
        Dim strOriginatDFIID As String = String.Empty
        Dim strCompanyDescriptiveDate As String = String.Empty
        Dim strTraceNumber As String = String.Empty
        Dim strEffectiveDate As String = String.Empty
        Dim strCompanySettlementDate As String = String.Empty
        Dim strCompanyOriginatingRoutingNumForEntryDetail As String = String.Empty
        Dim strCompanyAccountNumber As String = String.Empty
        Dim strOverrideOriginName As String = String.Empty
        Dim strFederalReserveNumber As String = String.Empty
        Dim strDestinationName As String = String.Empty
        Dim strOriginName As String = String.Empty

        Dim lngBlocks As Long = 0
        Dim lngTotalCreditAmount As Long = 0
        Dim lngLineCount As Long = 1
        Dim lngGarandeedLineCount As Long = 3

        Dim strRecord As String = String.Empty
        Dim J As Integer
        Dim intBlocks As Integer

        Try
            ' Only the business info row with Id 1 is read. If it is absent, every company string
            ' stays empty and the records are built from blanks and padding.
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim businessInfo = From c In db.Main_BusinessInfo Where c.Id = 1 Select c
            Dim myBussinessInfoItem = businessInfo.FirstOrDefault

            If myBussinessInfoItem IsNot Nothing Then
                With myBussinessInfoItem
                    strCompanyName = RemoveSpecialCharacters(.BusinessName & "", False)
                    strCompanyDirectDepositAbbrName = RemoveSpecialCharacters(.DirectDepositName, False)
                    strCompanyFendID = RemoveSpecialCharacters(.FederalID & "", False)
                    strCompanyBankName = RemoveSpecialCharacters(.NameOfBank & "", False)
                    strCompanyDescRoutingNum = .RoutingOrTransitNumber & ""

                    strCompanyAccountNumber = .AccountNumber & ""
                    strOverrideOriginName = RemoveSpecialCharacters(.OverrideOriginName & "", False)
                    strOriginatDFIID = .OverrideOriginNumber & ""
                    strTraceNumber = .OverrideRoutingOrTransitNumber & ""
                    strFederalReserveNumber = .FederalReserveNumber & ""
                    strCompanyOriginatingRoutingNumForEntryDetail = RemoveSpecialCharacters(.AlternativeCompanyID & "", False)
                End With
            End If

            ' The first ID field is the federal reserve number if blnField2 is set, otherwise the
            ' override routing number if blnField6 is set, otherwise the regular routing number.
            If blnField2 = True Then
                strCompanyIDForBatchHeader = strFederalReserveNumber
            Else
                strCompanyIDForBatchHeader = IIf(blnField6 = True, strTraceNumber, strCompanyDescRoutingNum)
            End If

            ' blnField5 takes priority over blnField1, which takes priority over blnField6. For
            ' example, with only blnField1 set, a federal ID of 12-3456789 becomes 123456789.
            If blnField5 = True Then
                strCompanySettlementDate = strCompanyOriginatingRoutingNumForEntryDetail
            Else
                If blnField1 = True Then
                    strCompanySettlementDate = Trim(Replace(strCompanyFendID, "-", ""))
                Else
                    strCompanySettlementDate = IIf(blnField6 = True, strCompanyAccountNumber, strCompanyDescRoutingNum)
                End If
            End If

            ' The first eight characters of the first ID field end the batch header, every entry
            ' and the control record. Mid returns the whole string when it is shorter than eight.
            strCompanyDescriptiveDate = Mid(strCompanyIDForBatchHeader & "", 1, 8)
            strDestinationName = strCompanyBankName
            strOriginName = IIf(blnField4 = True, strOverrideOriginName, strCompanyName)

            ' Both ID fields are right-aligned in 10 characters, and today's date appears twice as
            ' yyMMdd. The bank and origin names are cut or padded to 23 characters each.
            ACHFileText.Text = "621" &
                strCompanyIDForBatchHeader.PadLeft(10) &
                strCompanySettlementDate.PadLeft(10) &
                Format(Now(), "yyMMdd") &
                Format(Now, "yyMMdd") & "1" &
                Mid(strDestinationName, 1, 23).PadRight(23) &
                Mid(strOriginName, 1, 23).PadRight(23) &
                Space(8) & "1      " & vbCrLf

            lngLineCount += 1

            ' The same blnField7 choice is repeated in the control record, so both records carry
            ' the same ID.
            strEffectiveDate = IIf(blnField7 = True, strCompanyOriginatingRoutingNumForEntryDetail, strCompanyFendID)

            strRecord = "5"
            strRecord &= IIf(blnField3 = True, "225 ", "200 ")

            ' The date picked on the form supplies both yyMMdd dates in the batch header.
            ACHFileText.Text &= strRecord &
                Mid(strCompanyDirectDepositAbbrName, 1, 16).PadRight(16) & "       " & Space(13) & "" &
                strEffectiveDate.PadLeft(9) & "PPD" & Format(CDate(c1DateEdit1.Value), "yyMMdd") &
                Format(CDate(c1DateEdit1.Value), "yyMMdd") &
                Space(3) & vbCrLf & strCompanyDescriptiveDate & "1" & vbCrLf

            lngLineCount += 1

            Dim strTransactionID As String = String.Empty

            ' The loop starts at row 1, so row 0, which shows the captions, is skipped. Only
            ' visible rows whose column 2 checkbox is set produce entries.
            For J = 1 To C1FlexGrid1.Rows.Count - 1

                If C1FlexGrid1.Rows(J).Visible = True Then

                    If C1FlexGrid1(J, 2) Then

                        strRecord = "62"
                        ' Column 9 comes from the Savings field: True gives transaction code 621
                        ' and False gives 622.
                        strRecord &= IIf(C1FlexGrid1(J, 9), "1", "2")
                        strRecord &= C1FlexGrid1(J, 7).ToString.PadLeft(9) 'transit number
                        strRecord &= C1FlexGrid1(J, 8).ToString.PadRight(17) 'DDA
                        ' The amount is always ten zeros; the grid's Amount column is not read.
                        strRecord &= StrDup(10, "0")
                        strRecord &= C1FlexGrid1(J, 3).ToString.PadRight(15)

                        ' With all three name parts empty, the text is two spaces of length 2. The
                        ' test then fails and 22 blanks are written instead.
                        strTransactionID = C1FlexGrid1(J, 4) & " " & C1FlexGrid1(J, 5) & " " & C1FlexGrid1(J, 6)

                        If strTransactionID.Length > 2 Then
                            strRecord &= Mid(strTransactionID, 1, 22).ToString.PadRight(22)
                        Else
                            strRecord &= Space(22)
                        End If

                        strRecord &= "  "
                        strRecord &= strCompanyDescriptiveDate
                        ' This counter starts at 3 and rises by one per entry, giving each entry a
                        ' six-digit sequence number.
                        strRecord &= Format(lngGarandeedLineCount, "000000")

                        strRecord &= vbCrLf

                        ACHFileText.Text &= strRecord

                        lngGarandeedLineCount += 1

                        ' The first eight characters of each routing number are added as a number,
                        ' for example 12345678 from 123456789. The sum becomes the ten-digit total
                        ' in the control records.
                        lngTotalCreditAmount += Val((Mid(C1FlexGrid1(J, 7).ToString, 1, 8)))

                        lngLineCount += 1
                    End If

                End If
            Next

            ' The offset entry uses the company's own routing and account numbers and takes the
            ' next sequence number after the employees' entries.
            If blnField3 = True Then
                ACHFileText.Text &= vbCrLf & "62" & strCompanyDescRoutingNum &
                    strCompanyAccountNumber.PadRight(17) & StrDup(10, "0") & strCompanyDescRoutingNum.PadRight(15) &
                    Mid(strCompanyName, 1, 22).PadRight(22) & "  " & strCompanyDescriptiveDate &
                    Format(lngGarandeedLineCount, "000000") & vbCrLf

                lngTotalCreditAmount += Val((Mid(strCompanyDescRoutingNum, 1, 8)))

                ' The counter ends one past the last number used, so subtracting 2 with the
                ' offset, or 3 without it, leaves the entry count. With two employees it ends at
                ' 5; without the offset that gives 2, and with the offset (number 5 used) it gives
                ' 3.
                lngGarandeedLineCount -= 2

                lngLineCount += 1
            Else
                lngGarandeedLineCount -= 3
            End If

            strRecord = vbCrLf & "8"
            strRecord &= IIf(blnField3 = True, "225", "200")

            strRecord &= Format(lngGarandeedLineCount, "000000")
            strRecord &= Format(lngTotalCreditAmount, "0000000000")
            strRecord &= StrDup(24, "0")
            strRecord &= "                        "
            strRecord &= IIf(blnField7 = True, strCompanyOriginatingRoutingNumForEntryDetail.PadRight(9), strCompanyFendID.PadRight(9))

            ACHFileText.Text &= strRecord & Space(25) & strCompanyDescriptiveDate & vbCrLf

            lngLineCount += 1

            ' The count before the file control record decides the block count and the filler
            ' lines. With two entries and no offset the count is 6, giving 1 block and 4 filler
            ' lines. With a count of 10, blnField8 adds a full block of 10 filler lines; otherwise
            ' no filler lines are added.
            If lngLineCount Mod 10 > 0 Then
                lngBlocks = Int(lngLineCount / 10) + 1
                intBlocks = 10 - (lngLineCount Mod 10)
            Else
                If blnField8 = True Then
                    lngBlocks = Int(lngLineCount / 10) + 1
                    intBlocks = 10
                Else
                    lngBlocks = Int(lngLineCount / 10)
                    intBlocks = 0
                End If
            End If

            ' The file control record repeats the entry count and the routing total after the
            ' block count.
            ACHFileText.Text &= vbCrLf & "9" & Format(lngBlocks, "000000") &
                Format(lngGarandeedLineCount, "000000") &
                Format(lngTotalCreditAmount, "0000000000") &
                StrDup(24, "0") & Space(39) & vbCrLf
            lngLineCount += 1

            'Fill gagets extra lines at the end of file until is multiply 10 (= 6 +4 lines in 1 block) 
            For I As Integer = 1 To intBlocks
                ' The last filler line gets no line break, and the others end with a CRLF.
                ' WriteLine in SaveACHFile adds the final CRLF.
                If I = intBlocks Then
                    ACHFileText.Text &= StrDup(94, "9")
                Else
                    ACHFileText.Text &= StrDup(94, "9") & vbCrLf
                End If
            Next
        Catch ex As Exception
            ' Any failure is shown to the user and the partial text is discarded, so ActOk_Click
            ' writes nothing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ACHFileText.Text = String.Empty
        End Try

    End Sub
    ''' <summary>
    ''' The grid is filled before the setup flags are read; both must be done before OK builds the
    ''' file.
    ''' </summary>
    Private Sub PR_DirectDepositPrenote_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        c1DateEdit1.Value = Now

        Call RetrieveEmployeeInfomation()
        Call GetDirectDepositSetupInformation()

        C1DockingTab1.SlideShowPage(0)
    End Sub
    ''' <summary>
    ''' Only employees with no termination date are listed, sorted by last and then first name. The
    ''' routing and account numbers are decrypted for display, each row starts checked and the
    ''' amount is 0.
    ''' </summary>
    Private Sub RetrieveEmployeeInfomation()
        Cursor.Current = Cursors.WaitCursor
        C1FlexGrid1.Clear()

        Try
            Dim liSecurityManager As New WELSANOR.MainSecurityManager

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because the rows are only displayed, never written back.
            db.ObjectTrackingEnabled = False
            Dim directDeposit = From c In db.PR_DirectDepositInfo Where (c.PR_EmployeeInfo.DateOfTermination Is Nothing) Order By c.PR_EmployeeInfo.LName, c.PR_EmployeeInfo.FName Select New With {.Id = c.Id, .Selected = True, .EmpID = c.PR_EmployeeInfo.EmpID, .LName = c.PR_EmployeeInfo.LName, .FName = c.PR_EmployeeInfo.FName, .MInitial = c.PR_EmployeeInfo.MInitial,
                                                                                                                                         .ABAAccount = liSecurityManager.StringDecrypt(c.ABANumber, g_MSGText),
                                                                                                                                         .AccountNumber = liSecurityManager.StringDecrypt(c.AccountNumber, g_MSGText), .Savings = c.Savings, .Amount = 0}

            C1FlexGrid1.DataSource = directDeposit
            ' Column 1 holds the record Id, which is hidden; CreateACHFile reads columns by these
            ' fixed positions.
            C1FlexGrid1.Cols(1).Visible = False

            C1FlexGrid1.Cols(2).Caption = ""
            C1FlexGrid1.Cols(3).Caption = "EMP. ID"
            C1FlexGrid1.Cols(4).Caption = "Last"
            C1FlexGrid1.Cols(5).Caption = "First"
            C1FlexGrid1.Cols(6).Caption = "M"
            C1FlexGrid1.Cols(7).Caption = "Routing and Transit Number"
            C1FlexGrid1.Cols(8).Caption = "Account Number"
            C1FlexGrid1.Cols(9).Caption = "Regular/Savings"
            C1FlexGrid1.Cols(10).Caption = "Amount"

            C1FlexGrid1.AutoSizeCol(2)
            C1FlexGrid1.AutoSizeCol(9)
            C1FlexGrid1.AutoSizeCol(10)

            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
            C1FlexGrid1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Columns
            C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    Private Sub SaveACHFile()
        ' The file goes to the current user's desktop and is named after the company ID. Any
        ' earlier file with that name is overwritten, since append is False.
        Dim strFilePath As String = My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & g_strMyCompanyID & "_Prenot.txt"

        Using writer = New StreamWriter(strFilePath, False, Encoding.UTF8) ' notice encoding here
            ' WriteLine adds the final line break after the last filler line. Encoding.UTF8 also
            ' writes a byte order mark at the start.
            writer.WriteLine(ACHFileText.Text)
        End Using

    End Sub
    ''' <summary>
    ''' Editing is cancelled for every column after 2, so the checkbox is the only visible column
    ''' the user can change.
    ''' </summary>
    Private Sub C1FlexGrid1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        If e.Col > 2 Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' The payroll date check runs when the date field loses focus; its result leads to no further
    ''' action here.
    ''' </summary>
    Private Sub c1DateEdit1_Leave(sender As System.Object, e As System.EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) = True Then
        End If
    End Sub
End Class
