' Computes two sets of payroll totals from grids. One routine sums the hours, amount and gross
' columns of C1FlexGrid5, may take a negative difference out of one gross cell, appends a styled
' total row and shows the difference in TextBox2. The other walks C1FlexGrid4, looks up each row's
' pay type to add its column 7 amount into the tax wage slots, and tallies hours and gross into
' form fields before the minimum wage check. Both read fixed column positions, so the grids'
' column order must match the code.
Imports C1.Win.C1Input
Imports WELSANOR.PRData
Imports WELSANOR

Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports C1.Win.C1Report
Imports C1.Win.C1Command
Imports C1.Win.C1List

Imports System.Runtime.CompilerServices

Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Process"
    ''' <summary>
    ''' Sums every row from index 1, then writes one new total row, so rows already present,
    ''' including any earlier total row, count toward the sums.
    ''' </summary>
    Private Sub RecalculateTotalInfo()
        Dim decTotalHours As Decimal
        Dim decTotalAmount As Decimal

        Dim decTotalGross As Decimal
        Dim decTotalSubWage As Decimal
        Dim bCalcAdjustment As Boolean = False
        Dim iGrossRow As Integer = 0
        Dim decGross As Decimal

        With C1FlexGrid5

            For i As Integer = 1 To .Rows.Count - 1

                If IsNothing(.Item(i, 2)) = False Then
                    ' FormatNumber rounds each row's hours to two places before they are added.
                    decTotalHours += FormatNumber(.Item(i, 2).ToString, 2)
                End If

                If .Item(i, 0) = 5 Then
                    bCalcAdjustment = True
                End If

                ' If several rows match, the last one wins. If none match, iGrossRow and decGross
                ' stay 0, so the test at the adjustment step cannot pass and row 0 is never
                ' written.
                If .Item(i, 5) = 15 Then
                    iGrossRow = i
                    decGross = .Item(i, 6)
                End If

                decTotalAmount += .Item(i, 3)
                decTotalGross += .Item(i, 6)

            Next
            ' Example: amount 100 and gross 120 give -20, which starts the adjustment path.
            decTotalSubWage = FormatNumber(decTotalAmount - decTotalGross, 2)

            If decTotalSubWage < 0 Then
                If bCalcAdjustment Then
                    ' The test is strict, so a gross exactly equal to the difference is left
                    ' unchanged. With gross 50 and difference -20, the cell becomes 30.
                    If decGross > Math.Abs(decTotalSubWage) Then

                        .Item(iGrossRow, 6) = decGross - Math.Abs(decTotalSubWage)

                        ' The totals are rebuilt because a gross cell changed. In the example,
                        ' total gross drops to 100 and the difference becomes 0.
                        decTotalHours = 0
                        decTotalAmount = 0
                        decTotalGross = 0
                        For j As Integer = 1 To .Rows.Count - 1

                            If IsNothing(.Item(j, 2)) = False Then
                                decTotalHours += FormatNumber(.Item(j, 2).ToString, 2)
                            End If

                            decTotalAmount += .Item(j, 3)
                            decTotalGross += .Item(j, 6)


                        Next

                        decTotalSubWage = FormatNumber(decTotalAmount - decTotalGross, 2)

                    End If
                End If
            End If

        End With


        ' Uses a separate named style so only the total row takes this look.
        Dim csNumber As CellStyle = C1FlexGrid5.Styles.Add("TotalRow")
        csNumber.Font = New Font(C1FlexGrid5.Font, FontStyle.Bold)
        csNumber.ForeColor = Color.Blue
        csNumber.BackColor = Color.LightGray

        ' The total row is added after all sums are final, so its values are not part of them.
        C1FlexGrid5.Rows.Add()
        Dim iTotalRow As Integer = C1FlexGrid5.Rows.Count - 1


        C1FlexGrid5.Item(iTotalRow, 2) = FormatNumber(decTotalHours, 2)
        C1FlexGrid5.Item(iTotalRow, 3) = FormatCurrency(decTotalAmount, 2)
        C1FlexGrid5.Item(iTotalRow, 6) = FormatCurrency(decTotalGross, 2)

        C1FlexGrid5.Rows(iTotalRow).Style = csNumber

        TextBox2.Text = FormatCurrency(decTotalSubWage, 2)

    End Sub

    ''' <summary>
    ''' Adds to the caller's array without clearing it, and needs at least nine slots because index
    ''' 8 is written. The four form totals are reset here.
    ''' </summary>
    Private Sub CalculateSubWagesForPayType(ByRef arrWages() As Decimal)
        Try
            Dim strPaycode As String
            Dim nextPayType As Object
            Using objDBContext As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)

            ' Turns off LINQ to SQL change tracking, since the context is only read.
            objDBContext.ObjectTrackingEnabled = False
            m_dblTotalGrossAmount = 0.0
            m_dblTotalRegHours = 0.0
            m_dblTotalOTHours = 0.0
            m_dblTotalDTHours = 0.0
            strPaycode = String.Empty
            With C1FlexGrid4
                For iRowLoop As Integer = .Rows.Fixed To .Rows.Count - 1

                    strPaycode = .Item(iRowLoop, 0)

                    ' Runs one query per row and takes the first matching description. If no pay
                    ' type matches, no tax slot is touched, but the row can still count toward the
                    ' hours and gross.
                    nextPayType = objDBContext.PR_PayType.Where(Function(f) (f.IdDescription = strPaycode)).FirstOrDefault
                    If nextPayType Is Nothing = False Then
                        With nextPayType
                            ' Column 18 holds the pay type's tax flags for later use.
                            C1FlexGrid4.Item(iRowLoop, 18) = .PayTypeFlagInfo ' a temp column not supposed to be displayed.
                            ' The slots are the taxes in the order CalculateSubWagesForPreTaxDed
                            ' gives them: federal, Medicare, social security, state other,
                            ' unemployment, state, local, other local, family leave.
                            If .FWT Then arrWages(0) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            If .MED Then arrWages(1) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            If .FICA Then arrWages(2) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            If .SDI Then arrWages(3) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            If .SUI Then arrWages(4) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            If .SWT Then arrWages(5) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            If .Local Then arrWages(6) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            If .OLocal Then arrWages(7) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                            ' FML may be Nothing, so it is checked before being read as a Boolean.
                            If .FML Is Nothing = False AndAlso .FML Then arrWages(8) += ConvertCurrentToDouble(C1FlexGrid4.Item(iRowLoop, 7))
                        End With
                    End If


                    ' Val turns a non-numeric code into 0, so such rows are counted. Codes 5 and 7
                    ' still feed the tax slots but are left out of hours and gross.
                    If Val(strPaycode) <> 5 AndAlso Val(strPaycode) <> 7 Then

                        ' Zero or negative hours are skipped. Gross at column 7 is added whatever
                        ' its sign.
                        If ConvertCurrentToDouble(.Item(iRowLoop, 3)) > 0 Then
                            m_dblTotalRegHours += ConvertCurrentToDouble(.Item(iRowLoop, 3))
                        End If

                        If ConvertCurrentToDouble(.Item(iRowLoop, 4)) > 0 Then
                            m_dblTotalOTHours += ConvertCurrentToDouble(.Item(iRowLoop, 4))
                        End If

                        If ConvertCurrentToDouble(.Item(iRowLoop, 5)) > 0 Then
                            m_dblTotalDTHours += ConvertCurrentToDouble(.Item(iRowLoop, 5))
                        End If

                        m_dblTotalGrossAmount += ConvertCurrentToDouble(.Item(iRowLoop, 7))
                    End If

                Next
            End With
            End Using

            ' Runs only when every row was processed.
            ValidateMinimumWage(m_dblTotalRegHours, m_dblTotalGrossAmount)

        Catch ex As Exception
            ' Throw rethrows with the original stack trace. After a failure the form totals may be
            ' only partly summed.
            Throw
        End Try


    End Sub
#End Region

End Class
