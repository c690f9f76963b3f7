' Builds general-ledger posting lines for tax deposit checks that are not yet posted and appends
' them to a FlexGrid. One query joins each tax deposit check in the date range to its tax lines.
' Each tax line with a positive amount is then mapped, by its description type, to a payable
' account through RetrievePostingAccounts. The bank account's credit ID comes from
' GetCreditIDInfoByAccountID. Tax lines that resolve to no account are left out of the grid.
Imports C1.Win.C1FlexGrid

Partial Module Module_PostToGL


    ''' <summary>
    ''' Rows are only appended, and the grid is never cleared here, so a caller that wants a fresh
    ''' list must empty the grid first. Both range ends are inclusive, and the rows come out in
    ''' check date order.
    ''' </summary>
    Friend Sub RetrieveTaxDepositsInformation(ByRef c1FGrid As C1FlexGrid, ByVal datBeginDate As Date, ByVal datEndDate As Date)

        Try
            ' The context is disposed when the block ends, including when an exception leaves it.
            Using database As New MyDatabaseContext(g_strConnectionString)
            Dim l_intCounter As Integer = 0
            Dim l_intRowNo As Integer = 0
            Dim l_strPayableSpecificationAccountNumber As String = String.Empty
            Dim l_lngPayableAccountID As Long = 0
            Dim l_lngPayableSpecificationAccountNumberID As Long = 0
            Dim l_lngCreditAcountID As Long = 0
            Dim l_dblPayableAmount As Decimal = 0


            ' The join yields one element per tax line, not per check. A deposit check carrying
            ' three tax lines becomes three candidate rows, each with the same check number and
            ' bank account but its own amount and description type. The filter keeps only tax
            ' deposit checks with GLPosted equal to 0, dated between the two range ends.
            Dim l_listCheckwithTaxInformation = (From p In database.Main_CheckRegister
                                                Join a In database.PR_TaxInformation
                                                On p.Id Equals a.PostID
                                                Where p.CheckDate >= datBeginDate And
                                                p.CheckDate <= datEndDate And
                                                p.CheckType = CheckTypeEnum.TaxDeposit And p.GLPosted = 0
                                                Order By p.CheckDate
                                                Select New With {.Id = p.Id, .GLPostedFlag = p.GLPosted, .BankAccountID = p.IdCheckingAccount, .CheckNumber = p.CheckNumber, .CheckAmount = p.CheckTotalAmount, .PayeeName = a.PR_TaxDepositPayeeInformation.PayeeName, .TaxAmount = a.TaxAmount, .TaxLiabilityName = a.IdDescription, .CheckDate = p.CheckDate}).ToList

            If l_listCheckwithTaxInformation.Count > 0 Then
                For li_Int As Integer = 0 To l_listCheckwithTaxInformation.Count - 1
                    ' The row index is reset for each tax line, and it is set again only when a
                    ' row is actually added.
                    l_intRowNo = 0
                    If l_listCheckwithTaxInformation(li_Int).GLPostedFlag = 0 Then
                        ' The credit side is the bank account the check was drawn on, looked up
                        ' for every tax line, including ones that are later skipped.
                        l_lngCreditAcountID = GetCreditIDInfoByAccountID(l_listCheckwithTaxInformation(li_Int).BankAccountID)
                        l_dblPayableAmount = l_listCheckwithTaxInformation(li_Int).TaxAmount
                        ' Tax lines with a zero or negative amount add no row.
                        If l_dblPayableAmount > 0 Then
                            ' Both IDs are cleared before the Select Case. If the description type
                            ' matches no Case, the test below then sees zeros and skips the line,
                            ' instead of reusing the previous tax line's accounts.
                            l_lngPayableAccountID = 0
                            l_lngPayableSpecificationAccountNumberID = 0
                            ' A tax line without a payee gets a description built from the
                            ' requested period. That text reads "Tax Liability Transactions for
                            ' period of", then the begin date, " to " and the end date, each in
                            ' the current culture's short date format.
                            If IsNothing(l_listCheckwithTaxInformation(li_Int).PayeeName) Then
                                l_strPayableSpecificationAccountNumber = "Tax Liability Transactions for period of " & datBeginDate.ToShortDateString & " to " & datEndDate.ToShortDateString
                            Else
                                l_strPayableSpecificationAccountNumber = l_listCheckwithTaxInformation(li_Int).PayeeName
                            End If
                            ' The stored description value selects which posting ID is used to
                            ' look up the payable accounts. Every branch asks for the IncomeTax
                            ' account group, so only the posting ID differs between tax kinds.
                            Select Case l_listCheckwithTaxInformation(li_Int).TaxLiabilityName
                                ' The employee, employer and income tax parts of federal tax all
                                ' post to the same federal posting ID.
                                Case eItemDescriptionType.FederalTax_EmployeeTax, eItemDescriptionType.FederalTax_EmployerTax, eItemDescriptionType.FederalTax_IncomeTax
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.Federal_Taxation, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_FitWH
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.MT_FitWH_Taxation, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_UnEmployment_InsuranceTax
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.MT_UnEmployInsurance_Taxaiton, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_MT_DeptLaborIndustry_MedicalWH
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.MT_MedicalWH_Taxation, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_Insurance_CompensationTax_MT
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.MT_Insurance_Compensation_Taxation, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_Insurance_Compensation_Teacher_MT
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.MT_Insurance_Compensation_Teacher_Taxation, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_LocalTax
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.Local_Tax, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_SILToInusrance_Compensationaion
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.SILToInusrance_Compensationaion, eAccountGroup.IncomeTax)
                                ' Each retirement and insurance system has separate first and
                                ' second institution cases, and each maps to its own posting ID.
                                Case eItemDescriptionType.StateTax_TRS_FirstInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.TRS_Taxation_FirstInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_TRW_SecondInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.TRS_Taxation_SecondInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_SRS_FirstInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.SRS_Taxation_FirstInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_SRS_SecondInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.SRS_Taxation_SecondInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_PERS_Retirement_FirstInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.PERS_Retirement_Taxation_FirstInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_PERS_Retirement_SecondInstitution
                                    'MT_Ret.PERS Retirement/TOT Retirement
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.PERS_Retirement_Taxation_SecondInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_PERS_Firefighters_Retirement_FirstInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.PERS_Firefighter_Retirement_Taxation_FirstInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_PERS_Firefighters_Retirement_SecondInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.PERS_Firefighter_Retirement_Taxation_SecondInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_MPORS_PoliceOfficer_FirstInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.MPORS_PoliceOfficer_Taxation_FirstInstitution, eAccountGroup.IncomeTax)
                                Case eItemDescriptionType.StateTax_MPORS_PoliceOfficer_SecondInstitution
                                    RetrievePostingAccounts(l_lngPayableAccountID, l_lngPayableSpecificationAccountNumberID, enumGLPostID.MPORS_PoliceOfficer_Taxation_SecondInstitution, eAccountGroup.IncomeTax)
                            End Select
                            ' A line is dropped only when both IDs are zero. If just one of them
                            ' was found, the row is still added, with 0 in the other column.
                            If l_lngPayableAccountID = 0 And l_lngPayableSpecificationAccountNumberID = 0 Then
                                Continue For
                            Else
                                ' The new row is the last one, so its index is Count minus 1.
                                ' Column 5 is not filled here.
                                c1FGrid.Rows.Add()
                                l_intRowNo = c1FGrid.Rows.Count - 1
                                ' Column 1 holds the debit (payable) account, column 2 the credit
                                ' (bank) account, column 3 the description, column 4 the check
                                ' number and column 6 the amount.
                                c1FGrid(l_intRowNo, 1) = l_lngPayableAccountID
                                c1FGrid(l_intRowNo, 2) = l_lngCreditAcountID
                                c1FGrid(l_intRowNo, 3) = l_strPayableSpecificationAccountNumber
                                c1FGrid(l_intRowNo, 4) = l_listCheckwithTaxInformation(li_Int).CheckNumber
                                c1FGrid(l_intRowNo, 6) = l_dblPayableAmount
                                ' A flag of 0 marks the amount as a debit posting.
                                c1FGrid(l_intRowNo, 7) = 0   '0 - Post the debited amount, 1 - Post the credited amount
                            End If
                        End If
                    End If
                Next

            End If
            End Using
        Catch ex As Exception
        End Try
    End Sub

End Module
