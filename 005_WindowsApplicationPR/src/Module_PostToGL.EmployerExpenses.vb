' Builds the employer-expense lines of a payroll-to-ledger posting grid for one date range and
' state. RetrieveEmployerExpenses first loads the period's subject wages into a hashtable with
' integer keys. For each expense type it then looks up that year's rates, computes the employer
' amount, fetches a debit/credit account pair by posting code and appends a grid row. The rates
' come from the end date's year, so a range that crosses a year end is priced entirely at the
' later year's rates. Rows are appended in a fixed order: Social Security with Medicare, FUTA,
' state unemployment, Washington industrial insurance, then work compensation.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing

Partial Module Module_PostToGL

    ''' <summary>
    ''' Appends one ledger row per employer expense with a nonzero basis: column 1 debit account, 2
    ''' credit account, 3 description, 6 amount, 7 zero. Any exception ends the method with a
    ''' message, and rows already added stay in the grid.
    ''' </summary>
    Friend Sub RetrieveEmployerExpenses(ByRef c1FGrid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal datBeginDate As Date,
                                        ByVal datEndDate As Date, ByVal strState As String)
        Dim lngRow As Integer
        Dim lngDebitGLAcct As Long = 0
        Dim lngCreditGLAcct As Long = 0
        Dim decTotal As Decimal

        lngRow = 0

        Try

            'get employer ss employer contribution 
            Dim hashtable As New Hashtable
            Dim intYear As Integer
            intYear = DatePart(DateInterval.Year, datEndDate)

            Dim decSSTaxRate As Decimal
            Dim decMedTaxRate As Decimal
            Dim decSSTaxLimit As Decimal
            Dim decSSWages As Decimal
            Dim decMedWages As Decimal
            Dim decYearSSWages As Decimal

            decTotal = 0
            Dim intStandardHoursPerDay As Integer = 0
            Dim decMSALAccruals As Decimal = 0
            Dim decMSSLAccruals As Decimal = 0
            ' The empty hashtable is filled by this call; below, keys 9 and 10 hold the Social
            ' Security and Medicare wages, key 3 the FUTA wages and key 6 the state unemployment
            ' wages.
            GetPayrollSubjestWagesNew(datBeginDate, datEndDate,
                           decYearSSWages, decSSWages, hashtable, strState, 0, True)


            'Employer Social Security
            If hashtable.Item(9) <> 0 Or hashtable.Item(10) <> 0 Then
                decSSTaxLimit = GetEmployerSocialSecurityTaxLimit(intYear.ToString)
                decSSTaxRate = GetEmployerSocialSecurityTaxRate(intYear.ToString)

                decSSWages = hashtable.Item(9)
                decMedWages = hashtable.Item(10)
                decMedTaxRate = GetEmployerMedicareTaxRate(intYear.ToString)
                ' Rates are percentages, and each part is rounded to cents before summing: wages
                ' 1000 at 6.2 give 62.00, at 1.45 give 14.50, total 76.50. FormatNumber returns a
                ' string that is converted back to Decimal on assignment.
                decTotal = FormatNumber((decSSWages * decSSTaxRate) / 100, 2)
                decTotal += FormatNumber((decMedWages * decMedTaxRate) / 100, 2)

                ' Posting code 47 selects the account pair, which is written into the two shared
                ' variables; every section overwrites them before adding its own row.
                RetrievePostingAccounts(lngDebitGLAcct, lngCreditGLAcct, 47, 1)

                c1FGrid.Rows.Add()
                ' Rows.Count - 1 is the row just added, so these rows always follow any rows the
                ' caller already put in the grid.
                lngRow = c1FGrid.Rows.Count - 1
                c1FGrid.Item(lngRow, 1) = lngDebitGLAcct
                c1FGrid.Item(lngRow, 2) = lngCreditGLAcct
                c1FGrid.Item(lngRow, 3) = gstrSSTax & datBeginDate.ToShortDateString & gstrthru & datEndDate.ToShortDateString
                c1FGrid.Item(lngRow, 6) = FormatNumber(decTotal, 2)
                c1FGrid.Item(lngRow, 7) = 0
            End If


            If hashtable.Item(3) <> 0 Then

                Dim decFUTATaxLimit As Decimal
                Dim decFUTATaxRate As Decimal
                Dim decFUTAWages As Decimal

                decFUTATaxLimit = GetEmployerFUTATaxLimit(intYear.ToString)
                decFUTATaxRate = GetEmployerFUTATaxRate(intYear.ToString)

                decFUTAWages = hashtable.Item(3)
                ' FUTA uses a single rate on key 3 wages, rounded to cents, and posts under code
                ' 48.
                decTotal = FormatNumber((decFUTAWages * decFUTATaxRate) / 100, 2)
                RetrievePostingAccounts(lngDebitGLAcct, lngCreditGLAcct, 48, 1)

                c1FGrid.Rows.Add()
                lngRow = c1FGrid.Rows.Count - 1
                c1FGrid.Item(lngRow, 1) = lngDebitGLAcct
                c1FGrid.Item(lngRow, 2) = lngCreditGLAcct
                c1FGrid.Item(lngRow, 3) = gstrFUTA & datBeginDate.ToShortDateString & gstrthru & datEndDate.ToShortDateString
                c1FGrid.Item(lngRow, 6) = FormatNumber(decTotal, 2)
                c1FGrid.Item(lngRow, 7) = 0

            End If

            'State Unemployment tax
            If hashtable.Item(6) <> 0 Then
                Dim decSuta1 As Decimal
                Dim decSuta2 As Decimal
                Dim decSuta3 As Decimal

                Dim decSuwages As Decimal
                ' The base state rate is rounded to three decimals before any branch uses it.
                decSuta1 = FormatNumber(GetStateSetupInfo(intYear.ToString, strState, 1), 3)
                decSuwages = hashtable.Item(6)

                ' The state decides which extra setup rates are added to the base rate. Every rate
                ' applies to the same wages, and each product is rounded to cents separately.
                Select Case strState
                    Case gstrMinnesota, gstrMassachusetts, gstrMississippi, gstrNevada, gstrNebraska, gstrNewHampshire, gstrNewJersey, gstrNewYork,
                        gstrNorthCarolina
                        decSuta2 = FormatNumber(GetStateSetupInfo(intYear.ToString, strState, 2), 3)
                        decTotal = FormatNumber((decSuwages * decSuta1) / 100, 2)
                        decTotal += FormatNumber((decSuwages * decSuta2) / 100, 2)

                    Case gstrNewJersey, gstrNewYork, gstrOklahoma, gstrPennsylvania, gstrRhodeIsland, gstrSouthCarolina

                        decSuta3 = FormatNumber(GetStateSetupInfo(intYear.ToString, strState, 3), 3)
                        decTotal = FormatNumber((decSuwages * decSuta1) / 100, 2)
                        decTotal += FormatNumber((decSuwages * decSuta3) / 100, 2)

                    Case gstrIndiana
                        ' Indiana replaces the base rate with setup field 5 and adds fields 11 and
                        ' 9, all rounded to four decimals. For example, wages 2000 at 2.5, 0.1 and
                        ' 0.05 give 50.00 + 2.00 + 1.00 = 53.00.
                        decSuta1 = FormatNumber(GetStateSetupInfo(intYear.ToString, strState, 5), 4)
                        decSuta2 = FormatNumber(GetStateSetupInfo(intYear.ToString, strState, 11), 4)
                        decSuta3 = FormatNumber(GetStateSetupInfo(intYear.ToString, strState, 9), 4)

                        decTotal = FormatNumber((decSuwages * decSuta1) / 100, 2)
                        decTotal += FormatNumber((decSuwages * decSuta2) / 100, 2)
                        decTotal += FormatNumber((decSuwages * decSuta3) / 100, 2)

                    Case Else
                        ' Any state not listed above uses only the three-decimal base rate.
                        decTotal = FormatNumber((decSuwages * decSuta1) / 100, 2)
                End Select

                ' A zero total adds no row, even though key 6 wages were nonzero.
                If decTotal <> 0 Then

                    'SUTA account
                    RetrievePostingAccounts(lngDebitGLAcct, lngCreditGLAcct, 51, 1)

                    c1FGrid.Rows.Add()
                    lngRow = c1FGrid.Rows.Count - 1
                    c1FGrid.Item(lngRow, 1) = lngDebitGLAcct
                    c1FGrid.Item(lngRow, 2) = lngCreditGLAcct
                    c1FGrid.Item(lngRow, 3) = gstrSUTA & datBeginDate.ToShortDateString & gstrthru & datEndDate.ToShortDateString
                    c1FGrid.Item(lngRow, 6) = FormatNumber(decTotal, 2)
                    c1FGrid.Item(lngRow, 7) = 0

                End If
            End If

            If strState = gstrWashington Then
                ' Only Washington posts industrial insurance, under code 50, and only when the
                ' calculated amount is nonzero.
                decTotal = CalculateIndustrialInsurance_WA(datBeginDate, datEndDate, strState, 0)
                If decTotal <> 0 Then
                    RetrievePostingAccounts(lngDebitGLAcct, lngCreditGLAcct, 50, 1)
                    c1FGrid.Rows.Add()
                    lngRow = c1FGrid.Rows.Count - 1
                    c1FGrid.Item(lngRow, 1) = lngDebitGLAcct
                    c1FGrid.Item(lngRow, 2) = lngCreditGLAcct
                    c1FGrid.Item(lngRow, 3) = gstrWorkersCompensation & datBeginDate.ToShortDateString & gstrthru & datEndDate.ToShortDateString
                    c1FGrid.Item(lngRow, 6) = FormatNumber(decTotal, 2)
                    c1FGrid.Item(lngRow, 7) = 0
                End If
            End If

            'add the work compensation to the gl

            decTotal = FormatNumber(GetWorkCompAmountForPostToGL(datBeginDate, datEndDate, strState), 2)
            If decTotal <> 0 Then
                RetrievePostingAccounts(lngDebitGLAcct, lngCreditGLAcct, 52, 1)

                c1FGrid.Rows.Add()
                lngRow = c1FGrid.Rows.Count - 1
                c1FGrid.Item(lngRow, 1) = lngDebitGLAcct
                c1FGrid.Item(lngRow, 2) = lngCreditGLAcct
                c1FGrid.Item(lngRow, 3) = gstrWorkCompensation & datBeginDate.ToShortDateString & gstrthru & datEndDate.ToShortDateString
                c1FGrid.Item(lngRow, 6) = FormatNumber(decTotal, 2)
                c1FGrid.Item(lngRow, 7) = 0

            End If


        Catch ex As Exception
            ' The sub returns normally after the message, so the caller cannot tell from the call
            ' alone that the grid may be missing later rows.
            MsgBox("Unable to retrieve employer expenses. Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub


End Module
