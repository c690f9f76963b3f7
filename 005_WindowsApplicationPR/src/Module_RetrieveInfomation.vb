' Reads employer, preparer, employee and payroll figures from the database through
' MyDatabaseContext and from an XML file, and hands them to the rest of the program. The subs that
' fill a caller's Hashtable only Add keys, so each expects an empty or fresh table, and each shows
' failures in a message box. The Decimal functions sum amounts from the check register joined to
' pay or deduction detail rows through PostID over a date range, and they return 0 on failure or
' when nothing matches. The W-2 sub returns its totals through ByRef parameters. Every database
' call opens its own context on the global g_strConnectionString.
Imports C1.C1Pdf

Imports System.IO
Imports System
Imports System.Net.Mail
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.XmlNode
Imports System.Xml.XmlDocument
Imports System.Xml.XmlElement

Imports System.Linq

Module Module_RetrieveInfomation

    ''' <summary>
    ''' Hashtable.Add throws on a key that is already present, so the table must not already hold
    ''' these keys. Any exception is shown in a message, leaving the table partly filled. If there is no
    ''' business row with Id 1, the table is left unchanged.
    ''' </summary>
    Friend Sub RetrieveCompanyInfomation(ByRef ht_temp As Hashtable)
        Try
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            Dim entity As Main_BusinessInfo = (From t In dbContext.Main_BusinessInfo
                                                            Where t.Id = 1L
                                                        Select t).FirstOrDefault()

            ' Only the row with Id 1 is read, so the company data lives in that single row.
            If Not entity Is Nothing Then
                ' Joining each column with an empty string turns a Nothing column into "", so
                ' every value in the table is a String.
                ht_temp.Add(eNumCompanyInfoColumns.eFederalID, entity.FederalID & "")
                ht_temp.Add(eNumCompanyInfoColumns.eBusinessName, entity.BusinessName & "")
                ht_temp.Add(eNumCompanyInfoColumns.eOwnerName, entity.OwnerName & "")

                ht_temp.Add(eNumCompanyInfoColumns.eAddress1, entity.Main_AddressInfo.Address1 & "")
                ht_temp.Add(eNumCompanyInfoColumns.eAddress2, entity.Main_AddressInfo.Address2 & "")

                ht_temp.Add(eNumCompanyInfoColumns.eCity, entity.Main_AddressInfo.City & "")
                ht_temp.Add(eNumCompanyInfoColumns.eState, entity.Main_AddressInfo.State & "")
                ht_temp.Add(eNumCompanyInfoColumns.eZip, entity.Main_AddressInfo.Zip & "")

                ht_temp.Add(eNumCompanyInfoColumns.ePhone, entity.Main_AddressInfo.Phone & "")
                ht_temp.Add(eNumCompanyInfoColumns.eContactPerson, entity.Main_AddressInfo.ContactPerson & "")
                ht_temp.Add(eNumCompanyInfoColumns.eFax, entity.Main_AddressInfo.Fax & "")
                ht_temp.Add(eNumCompanyInfoColumns.eEmail, entity.Main_AddressInfo.Email & "")

                If entity.SignerName IsNot Nothing Then
                    ht_temp.Add(eNumCompanyInfoColumns.eSignerName, entity.SignerName & "")
                Else
                    ht_temp.Add(eNumCompanyInfoColumns.eSignerName, "")
                End If
                If entity.SignerTitle IsNot Nothing Then
                    ht_temp.Add(eNumCompanyInfoColumns.eSignerTitle, entity.SignerTitle & "")
                Else
                    ht_temp.Add(eNumCompanyInfoColumns.eSignerTitle, "")
                End If
                If entity.SignerPhome IsNot Nothing Then
                    ht_temp.Add(eNumCompanyInfoColumns.eSignerPhome, entity.SignerPhome & "")
                Else
                    ht_temp.Add(eNumCompanyInfoColumns.eSignerPhome, "")
                End If
            End If

        Catch ex As Exception
            MsgBox("Error load company information: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Friend Sub RetrievePreparerInformation(ByRef ht_temp As Hashtable)
        Dim currentNode As XmlNode
        Dim colXmlNodeList As XmlNodeList
        Dim xmlDoc As XmlDocument
        Dim intCount As Integer

        Try
            xmlDoc = New XmlDocument
            ' The file is read from the application's own folder, not the working directory, so it
            ' must ship next to the executable.
            xmlDoc.Load(My.Application.Info.DirectoryPath & "\PR_Info.xml")

            colXmlNodeList = xmlDoc.SelectNodes("settings/PR_Infor")

            ' Keys are the child positions 0 to 24, so each PR_Infor node needs at least 25
            ' children, or Item returns Nothing and the read ends in the message. A second
            ' PR_Infor node would Add key 0 again, so Add throws after the first node's 25 entries
            ' are in.
            For Each currentNode In colXmlNodeList
                For intCount = 0 To 24
                    ht_temp.Add(intCount, currentNode.ChildNodes.Item(intCount).InnerText)
                Next
            Next

        Catch ex As Exception
            MsgBox("Error load XML file: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the pay lines of one pay description for one employee over a calendar year, from
    ''' PR_PayInformation rather than the deduction table, and returns the total as a positive
    ''' number.
    ''' </summary>
    Friend Function RetrievePreTaxDeductionAmountByYear(ByVal strYear As String, ByVal strEmployeeId As String, ByVal strDeductionId As String) As Decimal
        Dim datFirstDay, datLastDay As Date
        Dim res As Decimal = 0
        Dim dblAmount As Nullable(Of Decimal)

        ' These dates are built before the Try, so a year string CInt cannot read throws to the
        ' caller instead of returning 0.
        datFirstDay = DateSerial(CInt(strYear), 1, 1)
        datLastDay = DateSerial(CInt(strYear), 12, 31)

        Try
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            dbContext.ObjectTrackingEnabled = False

            ' This is a cross join of the two tables, reduced to matching pairs by r.PostID =
            ' t.Id. Ids arrive as strings and go through CDbl, so a non-numeric id fails inside
            ' the Try and the function returns 0.
            Dim entities = From t In dbContext.Main_CheckRegister
                                                        From r In dbContext.PR_PayInformation
                                                        Where t.CheckDate >= datFirstDay And
                                                              t.CheckDate <= datLastDay And
                                                              t.IdEmployee = CDbl(strEmployeeId) And
                                                              r.PostID = t.Id And
                                                              r.IdDescription = CDbl(strDeductionId)
                                                        Select r.TotalAmount

            ' A SQL SUM over no rows comes back empty, so the nullable result is checked and res
            ' keeps 0.
            dblAmount = entities.Sum
            If dblAmount.HasValue Then
                ' Stored amounts may be negative. A total of -150.25 is returned as 150.25.
                res = Math.Abs(dblAmount.Value)
            End If
            RetrievePreTaxDeductionAmountByYear = res

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the Description of the PR_Descriptions row with the given id, or an empty string
    ''' when no row matches or the lookup fails.
    ''' </summary>
    Friend Function RetrieveDeductionName(ByVal strDeductionId As String) As String
        Dim strTemp As String = String.Empty

        Try
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            dbContext.ObjectTrackingEnabled = False

            Dim entity = (From t In dbContext.PR_Descriptions
                          Where t.Id = CDbl(strDeductionId)
                          Select New With {.DeductionName = t.Description}).FirstOrDefault

            If entity IsNot Nothing Then
                ' A matching row whose Description is Nothing makes ToString throw, and the Catch
                ' turns that into "" as well.
                strTemp = entity.DeductionName.ToString
            End If
            RetrieveDeductionName = strTemp

        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Unlike the yearly pay total, this sum keeps the sign the amounts are stored with. Only
    ''' register rows of type eDeduction inside the inclusive date range count, and the deduction
    ''' rows are matched by LocalID instead of a description id.
    ''' </summary>
    Friend Function CO_RetrieveLocalDeductionAmountByPeriod(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal EmployeeId As Long, ByVal LocalId As Long) As Decimal
        Dim res As Decimal = 0
        Dim dblAmount As Nullable(Of Decimal)

        Try
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            dbContext.ObjectTrackingEnabled = False

            Dim entities = From t In dbContext.Main_CheckRegister
                                                     From r In dbContext.PR_DeductionInformation
                                                     Where t.IdEmployee.Equals(EmployeeId) And
                                                           (t.CheckDate >= datFirstDay And
                                                           t.CheckDate <= datLastDay) AndAlso
                                                           t.CheckType.Equals(ePayrollType.eDeduction) AndAlso
                                                           r.LocalID.Equals(LocalId) And
                                                           r.PostID = t.Id
                                                     Select r.Amount

            ' No matching rows give an empty SUM, which leaves res at 0.
            dblAmount = entities.Sum
            If dblAmount.HasValue Then
                res = dblAmount.Value
            End If

            CO_RetrieveLocalDeductionAmountByPeriod = res

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Works the same way as the local deduction sum but selects deduction rows by IdDescription.
    ''' It takes string ids that go through CDbl, so a non-numeric id ends in the Catch and returns
    ''' 0. The sign of the total is kept.
    ''' </summary>
    Friend Function RetrieveMiscellaneousDeductionAmountByPeriod(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strEmployeeId As String, ByVal strDeductionId As String) As Decimal
        Dim dblLocal As Decimal = 0
        Dim dblAmount As Nullable(Of Decimal)

        Try
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            dbContext.ObjectTrackingEnabled = False

            Dim entities = From t In dbContext.Main_CheckRegister
                                                     From r In dbContext.PR_DeductionInformation
                                                     Where t.IdEmployee = CDbl(strEmployeeId) And
                                                           (t.CheckDate >= datFirstDay And
                                                           t.CheckDate <= datLastDay) AndAlso
                                                           t.CheckType.Equals(ePayrollType.eDeduction) And
                                                           r.PostID = t.Id And
                                                           r.IdDescription = CDbl(strDeductionId)
                                                     Select r.Amount

            dblAmount = entities.Sum
            If dblAmount.HasValue Then
                dblLocal = dblAmount.Value
            End If

            RetrieveMiscellaneousDeductionAmountByPeriod = dblLocal

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts the W-2 rows of a year that carry the state in either of the two state slots, and
    ''' totals their state wages and state tax withheld for that state.
    ''' </summary>
    Friend Sub RetrieveStateW2Information(ByRef intNumberEmployees As Integer, ByRef dblTotalWages As Decimal, ByRef dblTotalTaxWithheld As Decimal, ByVal strYear As String, ByVal strState As String)
        Dim intIndex As Integer

        ' The outputs are reset first, so after a failure the caller sees zeros or the totals
        ' built up to the failing row, never values left from an earlier call.
        dblTotalWages = 0
        dblTotalTaxWithheld = 0
        intNumberEmployees = 0

        Try

            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            dbContext.ObjectTrackingEnabled = False

            ' Field15 holds the state code, Field16 the state wages and Field17 the tax withheld,
            ' each in slots _1 and _2. The codes are joined with "" so a Nothing code compares as
            ' an empty string.
            Dim entities = (From t In dbContext.PR_W2Information
                           Where t.Year = CDbl(strYear) AndAlso
                                 (t.Field15_1 = strState Or
                                  t.Field15_2 = strState)
                           Select New With {.StateCode_1 = t.Field15_1 & "",
                                            .StateCode_2 = t.Field15_2 & "",
                                            .TotalStateAmount_1 = t.Field16_1,
                                            .TotalStateAmount_2 = t.Field16_2,
                                            .TotalTaxWithheld_1 = t.Field17_1,
                                            .TotalTaxWithheld_2 = t.Field17_2}).ToList

            If Not entities Is Nothing Then
                ' The employee count is the number of matching W-2 rows.
                intNumberEmployees = entities.Count

                For intIndex = 0 To entities.Count - 1
                    ' Slot 1 wins. When both slots hold the state, only slot 1's amounts are
                    ' added. For "CA" with slot 1 "NY" and slot 2 "CA", 5000 wages and 200
                    ' withheld, the totals grow by 5000 and 200. Amounts that are Nothing are
                    ' skipped.
                    If entities(intIndex).StateCode_1 = strState Then
                        If Not IsNothing(entities(intIndex).TotalStateAmount_1) Then
                            dblTotalWages += entities(intIndex).TotalStateAmount_1
                        End If
                        If Not IsNothing(entities(intIndex).TotalTaxWithheld_1) Then
                            dblTotalTaxWithheld += entities(intIndex).TotalTaxWithheld_1
                        End If
                    ElseIf entities(intIndex).StateCode_2 = strState Then
                        If Not IsNothing(entities(intIndex).TotalStateAmount_2) Then
                            dblTotalWages += entities(intIndex).TotalStateAmount_2
                        End If
                        If Not IsNothing(entities(intIndex).TotalTaxWithheld_2) Then
                            dblTotalTaxWithheld += entities(intIndex).TotalTaxWithheld_2
                        End If
                    End If
                Next
            Else
                MsgBox(ConstantParameterClass.NoDataFound, MsgBoxStyle.Exclamation, g_MSGText)
            End If

        Catch ex As Exception
            MsgBox("Error load state W-2 information: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the table with the payee details of the employee whose id is in the global
    ''' g_strEmployeeID, keyed by eNumVendorInfoColumns.
    ''' </summary>
    Friend Sub RetrieveVendorInfomation(ByRef ht_temp As Hashtable)
        Dim security As WELSANOR.MainSecurityManager
        Dim strTemp As String

        Try
            strTemp = ""
            security = New WELSANOR.MainSecurityManager()
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            ' First throws when no employee matches, and that exception goes to the Catch and
            ' shows the vendor message.
            Dim entity As PR_EmployeeInfo = (From t In dbContext.PR_EmployeeInfo
                                                            Where t.Id = g_strEmployeeID
                                                            Select t).First()

            If Not entity Is Nothing Then

                ht_temp.Add(eNumVendorInfoColumns.eEmployeeId, entity.EmpID & "")
                ' A business name that is Nothing or empty falls back to "FName, LName". For Ann
                ' and Lee that gives "Ann, Lee".
                If IsNothing(entity.BusinessName) Then
                    ht_temp.Add(eNumVendorInfoColumns.eBusinessName, entity.FName & ", " & entity.LName & "")
                Else
                    If entity.BusinessName.Length = 0 Then
                        ht_temp.Add(eNumVendorInfoColumns.eBusinessName, entity.FName & ", " & entity.LName & "")
                    Else
                        ht_temp.Add(eNumVendorInfoColumns.eBusinessName, entity.BusinessName & "")
                    End If
                End If

                ' The tax id is stored encrypted and is decrypted with MainSecurityManager before
                ' use.
                strTemp = security.StringDecrypt(entity.FederalID, g_MSGText)
                ' Dashes are removed before the empty check, so a decrypted value of "  -  "
                ' counts as empty and the decrypted SSN is used in its place.
                If strTemp.Replace("-", "").Trim.Length <> 0 Then
                    ht_temp.Add(eNumVendorInfoColumns.eFederalId, strTemp)
                Else
                    ht_temp.Add(eNumVendorInfoColumns.eFederalId, security.StringDecrypt(entity.SSN, g_MSGText))
                End If

                ht_temp.Add(eNumVendorInfoColumns.eAddress1, entity.Main_AddressInfo.Address1 & "")
                ht_temp.Add(eNumVendorInfoColumns.eAddress2, entity.Main_AddressInfo.Address2 & "")

                ht_temp.Add(eNumVendorInfoColumns.eCity, entity.Main_AddressInfo.City & "")
                ht_temp.Add(eNumVendorInfoColumns.eState, entity.Main_AddressInfo.State & "")
                ht_temp.Add(eNumVendorInfoColumns.eZip, entity.Main_AddressInfo.Zip & "")

                ht_temp.Add(eNumVendorInfoColumns.ePhone, entity.Main_AddressInfo.Phone & "")
                ht_temp.Add(eNumVendorInfoColumns.eContactPerson, entity.Main_AddressInfo.ContactPerson & "")
                ht_temp.Add(eNumVendorInfoColumns.eFax, entity.Main_AddressInfo.Fax & "")
                ht_temp.Add(eNumVendorInfoColumns.eEmail, entity.Main_AddressInfo.Email & "")
                ' This key is always added with an empty value, so readers of the table find it
                ' present.
                ht_temp.Add(eNumVendorInfoColumns.eContactPhone, "")
                ht_temp.Add(eNumVendorInfoColumns.e019900Box, entity.BoxFor1099 & "")

            End If

        Catch ex As Exception
            MsgBox("Error load vendor information: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Total of one deduction (a PR_Descriptions ID) withheld from an employee on the payroll checks of a
    ''' year, as a positive amount; with a state, only that state's deduction rows count.
    ''' </summary>
    Friend Function RetrieveDeductionAmount(ByVal strYear As String, ByVal EmployeeID As Long, ByVal lngDescriptionID As Long, ByVal strState As String) As Decimal
        Try
            ' Here the dates are built inside the Try, so a year CInt cannot read returns 0
            ' instead of throwing as the yearly pay total does.
            Dim datFirstDay As New Date(CInt(strYear), 1, 1)
            Dim datLastDay As New Date(CInt(strYear), 12, 31)
            Using dbContext As New MyDatabaseContext(g_strConnectionString)
                dbContext.ObjectTrackingEnabled = False
                ' Only Wages checks count. A CheckVoid of Nothing is read as False, so such checks
                ' count as not voided. The date range runs from 1 January to 31 December
                ' inclusive. Using disposes the context once the rows are read.
                Dim rows = (From d In dbContext.PR_DeductionInformation
                            Where d.IdDescription = lngDescriptionID And d.Main_CheckRegister.IdEmployee = EmployeeID And
                                  d.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And Not d.Main_CheckRegister.CheckVoid.GetValueOrDefault And
                                  d.Main_CheckRegister.CheckDate >= datFirstDay And d.Main_CheckRegister.CheckDate <= datLastDay
                            Select d.Amount, d.StateCode).ToList
                ' The state filter runs in memory through IsSameState after ToList. A Nothing
                ' Amount counts as 0, and Abs applies to the total, not to each row: rows of -40
                ' and -60 give 100.
                Return Math.Abs(rows.Where(Function(r) IsSameState(r.StateCode, strState)).Sum(Function(r) r.Amount.GetValueOrDefault))
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Module
