' Computes the year's FUTA return figures for g_Year and writes them into the form's text boxes
' and check boxes. Calculate940 gathers the year's wages, derives taxable wages and tax, adds tax
' from rows marked "X", splits the total into quarters above a limit, then compares it with
' deposits paid. Results are kept as formatted text and parsed back, so each step relies on boxes
' written earlier.
Imports C1.Win.C1FlexGrid
Imports System.Drawing
Imports C1.Win.C1Command
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Friend Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These arrays are Nothing until filled. Calculate940 reads myTextBoxArray3, 5 and 6 at
    ''' indexes 0 to 52, myTextBoxArray7 at 0 to 4, and myTextBoxArray0 up to the length of a marked
    ''' listState string.
    ''' </summary>
    Private myTextBoxArray0(), myTextBoxArray3(), myTextBoxArray5(), myTextBoxArray6(), myTextBoxArray7() As TextBox

#Region "Calculate 940"
    Private Sub Calculate940()
        Dim startday, enday As Date
        Dim TaxDeposit As Decimal

        Dim subjWage, rate, subjTax, TotalsubjWage As Decimal
        Dim qualifiedWeek As Integer
        Dim strWeek As String

        Dim x As Integer

        Dim myHashtable As Hashtable

        Dim myi As Integer

        Try
            TaxDeposit = 0
            startday = New Date(g_Year, 1, 1)
            enday = New Date(g_Year, 12, 31)

            ' The range is the whole calendar year of g_Year.
            Get940SubjestWagesInformation(startday, enday)

            ' Each Decimal.Parse reads text written earlier, so empty or non-numeric text throws
            ' into the Catch. TextBox19 is TextBox28 less the sum of TextBox57 and TextBox58, and
            ' TextBox20 applies g_dblRateFUTA to it.
            TextBox18.Text = FormatNumber(Decimal.Parse(TextBox57.Text) + Decimal.Parse(TextBox58.Text), 2)
            TextBox19.Text = FormatNumber(Decimal.Parse(TextBox28.Text) - Decimal.Parse(TextBox18.Text), 2)
            TextBox20.Text = FormatNumber(Decimal.Parse(TextBox19.Text) * g_dblRateFUTA, 2)
            TextBox21.Text = "0"    'Excess SUTA/UI Contributions (enter a negative value)
            TextBox22.Text = "0"    'State UI Contributions (if this is your only state, see instructions)
            TotalsubjWage = 0
            rate = 0
            subjTax = 0
            subjWage = 0
            qualifiedWeek = 0
            ' The listState string of each marked row is copied one character per box, so the last
            ' marked row wins. Only year 2026 with row 4 gets a nonzero rate; for example,
            ' 10,000.00 times 0.015 gives 150.00.
            For myi = 0 To 52
                If myTextBoxArray6(myi).Text = "X" Then
                    qualifiedWeek = qualifiedWeek + 1
                    strWeek = listState(myi)
                    For x = 0 To strWeek.Length - 1
                        myTextBoxArray0(x).Text = strWeek.Chars(x).ToString
                    Next
                    rate = 0
                    Select Case g_Year
                        Case 2026
                            Select Case myi
                                Case 4
                                    rate = 0.015D
                                    TextBox246.Text = "Rate_Weighted_883"
                                    myHashtable = New Hashtable()
                                    GetPayrollSubjestWagesNew(startday, enday, 7000, 0.0, myHashtable, "Rate_Weighted_883", 0, False)
                                    myTextBoxArray3(myi).Text = myHashtable(3).ToString
                                    subjWage = FormatNumber(myTextBoxArray3(myi).Text, 2)
                                Case Else
                            End Select
                        Case Else
                            rate = 0
                    End Select
                    subjTax = subjWage * rate
                    myTextBoxArray5(myi).Text = FormatNumber(subjTax, 2)
                    TotalsubjWage = TotalsubjWage + subjTax
                End If
            Next
            ' With more than one marked row, the first two character boxes are blanked and
            ' CheckBox1 is checked.
            If qualifiedWeek > 1 Then
                myTextBoxArray0(0).Text = ""
                myTextBoxArray0(1).Text = ""
                CheckBox1.Checked = True

            End If


            ' TotalsubjWage holds summed taxes, not wages.
            If TotalsubjWage > 0 Then
                CheckBox16.Checked = True
            Else
                CheckBox16.Checked = False
            End If
            TextBox236.Text = FormatNumber(TotalsubjWage, 2)
            TextBox23.Text = TextBox236.Text
            ' The total is the FUTA tax, the two zeroed adjustments and the summed row taxes.
            TextBox24.Text = FormatNumber(Decimal.Parse(TextBox20.Text) + Decimal.Parse(TextBox21.Text) + Decimal.Parse(TextBox22.Text) + Decimal.Parse(TextBox23.Text), 2)

            ' Each quarter is myDoubleMonthArray(x) times g_dblRateFUTA. At or below the limit,
            ' myTextBoxArray7 keeps its prior text.
            If Decimal.Parse(TextBox24.Text) > g_dblAmount940LimitBox_12 Then
                For x = 0 To 3
                    myTextBoxArray7(x).Text = FormatNumber(myDoubleMonthArray(x) * g_dblRateFUTA, 2)
                Next
                myTextBoxArray7(4).Text = FormatNumber(Decimal.Parse(myTextBoxArray7(0).Text) + Decimal.Parse(myTextBoxArray7(1).Text) + Decimal.Parse(myTextBoxArray7(2).Text) + Decimal.Parse(myTextBoxArray7(3).Text), 2)
                ' Rounding each quarter can leave their sum off the total. Any difference goes to
                ' the fourth quarter so the quarters match the total. Example: total 1,000.00 and
                ' quarters summing 990.00 put 10.00 more on quarter four.
                If Not Decimal.Parse(TextBox24.Text) = Decimal.Parse(myTextBoxArray7(4).Text) Then
                    myTextBoxArray7(3).Text = FormatNumber(Decimal.Parse(myTextBoxArray7(3).Text) + (Decimal.Parse(TextBox24.Text) - Decimal.Parse(myTextBoxArray7(4).Text)), 2)
                    myTextBoxArray7(4).Text = TextBox24.Text
                End If
            End If

            TaxDeposit = GetTaxesDepositPaid(g_Year, startday, enday, PR_Subject._FUTA, "", 0)
            TextBox25.Text = FormatNumber(TaxDeposit, 2)
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            ' A total equal to deposits takes the Else branch and shows 0.00 as an overpayment,
            ' where CheckBox2 keeps its previous state.
            If Decimal.Parse(TextBox24.Text) > Decimal.Parse(TextBox25.Text) Then
                TextBox26.Text = FormatNumber(Decimal.Parse(TextBox24.Text) - Decimal.Parse(TextBox25.Text), 2)
                TextBox27.Text = ""
                TextBox70.Text = TextBox26.Text
                CheckBox2.Checked = False
                CheckBox3.Checked = False
            Else
                TextBox27.Text = FormatNumber(Decimal.Parse(TextBox25.Text) - Decimal.Parse(TextBox24.Text), 2)
                TextBox26.Text = ""
                TextBox70.Text = "Overpayment"
                CheckBox3.Checked = True
            End If
        Catch ex As Exception
            ' A failure stops the calculation partway, and boxes already written keep their new
            ' values.
            MsgBox("Exception Error Calculate 940: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
#End Region


End Class
