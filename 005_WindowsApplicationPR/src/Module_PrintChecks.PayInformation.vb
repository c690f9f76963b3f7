' Builds the earnings lines of a check stub for one check, and adds each line to a list the caller
' supplies. It first collects the earning descriptions the employee had in the date range. Then,
' for each description, it reads this check's own pay rows. For each row it runs aggregate queries
' over the employee's non-voided checks in the range with an Id no greater than this check's, to
' get a running total. A description with no row on this check gets a line that holds only that
' total.
Imports System.Data.Linq.SqlClient
Imports C1.C1Pdf
Imports C1.C1Report
Imports C1.C1Pdf.Text
Imports C1.C1Report.Fields
Imports System.Drawing.Printing

Partial Module Module_PrintChecks

    ''' <summary>
    ''' Adds lines to lstData and never clears it. It returns True when every query ran, and False
    ''' on any exception. On failure, lstData keeps whatever lines were added before the error. Each
    ''' line holds a label, a rate, hours, the current amount, the range total and a fixed 0.
    ''' </summary>
    Private Function GetPayInformation(ByRef lstData As List(Of CheckPayInformationStruct),
                                       id As String,
                                       employeeID As String,
                                       datDate1 As Date,
                                       datDate2 As Date) As Boolean
        Try
            Using dbUtility As New MyDatabaseContext(g_strConnectionString)
            ' Declared once for the whole call, not per description. So the " - Total" lookup
            ' below runs only for the first row with regular hours, across all descriptions.
            Dim blnHaveReg As Boolean = False

            ' Every earning description the employee had on a non-voided check of type 2 in the
            ' range up to this one. A description missing from this check still gets a totals-only
            ' line.
            Dim lstDescriptions = (From p In dbUtility.PR_PayInformation
                                   Join c In dbUtility.Main_CheckRegister
                                   On p.PostID Equals c.Id
                                   Where CDate(c.CheckDate) >= datDate1 And CDate(c.CheckDate) <= datDate2 And c.IdEmployee.Equals(employeeID) And c.Id <= id And Not c.CheckVoid And c.CheckType.Equals(2)
                                   Select p.IdDescription, p.PR_Descriptions.Description Distinct).ToList

            For i As Integer = 0 To lstDescriptions.Count - 1
                Dim blnContinue As Boolean = True
                Dim strIdDescription As String = lstDescriptions(i).IdDescription.ToString
                ' Reads only the rows posted to this check. The query runs when the For Each below
                ' enumerates it, once per description.
                Dim lstPay As Object = From d In dbUtility.PR_PayInformation
                                       Where d.PostID.Equals(id) And d.IdDescription = strIdDescription
                                       Select d

                For Each r As PR_PayInformation In lstPay
                    ' PayMethod is compared with the string "1". Rows with any other value take
                    ' the single-line branch further down.
                    If r.PayMethod = CStr(1) Then
                        If r.RegHours <> 0 Then
                            ' Range total of regular pay at the same rate as this row. Only rows
                            ' with this exact rate are counted.
                            Dim sumReg As Object = Aggregate d In dbUtility.PR_PayInformation
                                                   Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And d.Rate = r.Rate And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                                   Into Sum(d.RegAmount)
                            ' Regular pay for the same description at other rates, limited to
                            ' PayMethod 1. It is added to sumReg so that one line shows the whole
                            ' regular total. For example, 1200 at this rate plus 300 at another
                            ' rate prints 1500.
                            Dim sumRegOther As Object = Aggregate d In dbUtility.PR_PayInformation
                                                        Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And d.PayMethod.Equals(1) And d.Rate <> r.Rate And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                                        Into Sum(d.RegAmount)

                            ' When no other-rate rows match, the Sum comes back as Nothing. In
                            ' that case only sumReg is used.
                            If IsNothing(sumRegOther) = False Then
                                lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description, r.Rate, r.RegHours, r.RegAmount, CDec(sumReg + sumRegOther), 0))
                            Else
                                lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description, r.Rate, r.RegHours, r.RegAmount, CDec(sumReg), 0))
                            End If

                            ' Looks up the PayMethod 0 rows of this description. It adds a " -
                            ' Total" line only when their sum is neither Nothing nor zero.
                            If blnHaveReg = False Then
                                Dim intAmount As Decimal = FormatNumber(sumReg, 2)
                                Dim sumRegTotal As Object = Aggregate d In dbUtility.PR_PayInformation
                                                            Where d.IdDescription.Equals(strIdDescription) And d.PayMethod.Equals(0) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                                            Into Sum(d.TotalAmount)

                                If IsNothing(sumRegTotal) = False AndAlso sumRegTotal <> 0 Then
                                    lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description + " - Total", 0, 0, 0, CDec(sumRegTotal), 0))
                                End If
                                blnHaveReg = True
                            End If
                        End If
                        ' When this check has overtime, the range total covers overtime at every
                        ' rate and pay method for the description.
                        If r.OTHours <> 0 Then
                            Dim sumOT As Object = Aggregate d In dbUtility.PR_PayInformation
                                                  Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                                  Into Sum(d.OTAmount)
                            ' The overtime rate shown is 1.5 times the row rate. For example, 20
                            ' becomes 30.
                            lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description + " - O.T.", r.Rate * 1.5, r.OTHours, r.OTAmount, CDec(sumOT), 0))
                        Else
                            ' Without overtime on this check, a totals-only " - O.T." line still
                            ' appears when other-rate PayMethod 1 rows carry overtime in the
                            ' range.
                            Dim sumOT As Object = Aggregate d In dbUtility.PR_PayInformation
                                                  Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And d.PayMethod.Equals(1) And d.Rate <> r.Rate And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                                  Into Sum(d.OTAmount)
                            If IsNothing(sumOT) = False AndAlso sumOT <> 0 Then
                                lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description + " - O.T.", 0, 0, 0, CDec(sumOT), 0))
                            End If
                        End If

                        If r.DTHours <> 0 Then
                            Dim sumDT As Object = Aggregate d In dbUtility.PR_PayInformation
                                                  Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                                  Into Sum(d.DTAmount)
                            ' The double-time rate shown is twice the row rate. For example, 20
                            ' becomes 40. The range total spans all rates.
                            lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description + " - D.T.", r.Rate * 2, r.DTHours, r.DTAmount, CDec(sumDT), 0))
                        Else
                            ' This mirrors the overtime branch above. A totals-only " - D.T." line
                            ' appears only when other-rate double time is non-zero.
                            Dim sumDT As Object = Aggregate d In dbUtility.PR_PayInformation
                                                  Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And d.PayMethod.Equals(1) And d.Rate <> r.Rate And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                                  Into Sum(d.DTAmount)
                            If IsNothing(sumDT) = False AndAlso sumDT <> 0 Then
                                lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description + " - D.T.", 0, 0, 0, CDec(sumDT), 0))
                            End If
                        End If
                    Else
                        ' Any PayMethod other than "1" gets a single line. That line shows this
                        ' row's TotalAmount and the range total of TotalAmount over all rates and
                        ' methods.
                        Dim sumReg As Object = Aggregate d In dbUtility.PR_PayInformation
                                               Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                               Into Sum(d.TotalAmount)
                        lstData.Add(New CheckPayInformationStruct(r.PR_Descriptions.Description, 0, 0, r.TotalAmount, CDec(sumReg), 0))

                    End If

                    ' Any row for this description on this check suppresses the totals-only line
                    ' below.
                    blnContinue = False
                Next

                If blnContinue Then
                    ' Sums TotalAmount for the description over the range with no rate or method
                    ' filter. The label is taken from the description list, because this check has
                    ' no row to supply it.
                    Dim sumTotal As Object = Aggregate d In dbUtility.PR_PayInformation
                                             Where d.IdDescription.Equals(strIdDescription) And d.Main_CheckRegister.IdEmployee.Equals(employeeID) And d.Main_CheckRegister.Id <= id And (d.Main_CheckRegister.CheckDate.Value >= datDate1 And d.Main_CheckRegister.CheckDate.Value <= datDate2) And Not d.Main_CheckRegister.CheckVoid
                                             Into Sum(d.TotalAmount)
                    lstData.Add(New CheckPayInformationStruct(lstDescriptions(i).Description.ToString, 0, 0, 0, CDec(sumTotal), 0))
                End If
            Next
            ' Set only after every description has been processed, inside the Using block, so the
            ' context is still open at this point.
            GetPayInformation = True
            End Using
        Catch ex As Exception
            ' The exception is swallowed. Callers see only the False result.
            GetPayInformation = False
        End Try
    End Function

End Module
