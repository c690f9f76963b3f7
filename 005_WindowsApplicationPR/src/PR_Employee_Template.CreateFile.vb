' Builds a default grid-layout XML file for the employee form. It keeps the state combo boxes in
' step and, for states that have local taxes, shows two local tax grids. It also rewrites an hours
' entry in a grid as decimal hours. The template holds one row whose Col1 to Col41 elements carry
' header text, with the last columns left empty. The state handler fills the first-column lookups
' of both local tax grids from the same table, using the selected state.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Ribbon
Partial Class PR_Employee_Template
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' XDocument.Save replaces any file already at the target path, so calling this resets the
    ''' layout to these defaults.
    ''' </summary>
    Private Sub CreateTemplateFile()
        Dim xdoc = <?xml version="1.0" encoding="utf-8"?>
                   <Flexdata>
                       <Row1>
                           <Col1>No.</Col1>
                           <Col2>Start Date [yyyy/mm/dd]</Col2>
                           <Col3>End Date [yyyy/mm/dd]</Col3>
                           <Col4>No. of Days</Col4>
                           <Col5>Shift</Col5>
                           <Col6>Extra Hours Per Day [hh:mm]</Col6>
                           <Col7>Sunday</Col7>
                           <Col8>Monday</Col8>
                           <Col9>Tuesday</Col9>
                           <Col10>Wednesday</Col10>
                           <Col11>Thursday</Col11>
                           <Col12>Friday</Col12>
                           <Col13>Saturday</Col13>
                           <Col14>Column 14</Col14>
                           <Col15>Column 15</Col15>
                           <Col16>Column 16</Col16>
                           <Col17>Column 17</Col17>
                           <Col18>Column 18</Col18>
                           <Col19>Column 19</Col19>
                           <Col20>Column 20</Col20>
                           <Col21>Column 21</Col21>
                           <Col22>Column 22</Col22>
                           <Col23>Column 23</Col23>
                           <Col24>Column 24</Col24>
                           <Col25>Column 25</Col25>
                           <Col26>Column 26</Col26>
                           <Col27>Column 27</Col27>
                           <Col28>Column 28</Col28>
                           <Col29></Col29>
                           <Col30></Col30>
                           <Col31></Col31>
                           <Col32></Col32>
                           <Col33></Col33>
                           <Col34></Col34>
                           <Col35></Col35>
                           <Col36></Col36>
                           <Col37></Col37>
                           <Col38></Col38>
                           <Col39></Col39>
                           <Col40></Col40>
                           <Col41></Col41>
                       </Row1>
                   </Flexdata>
        ' The path is the two globals joined directly to the suffix with no separator added, so
        ' the database path value must already end with one.
        xdoc.Save(g_strDatabasePath & g_strMyCompanyID & "PR_Employee_ExtraHours.xml")

    End Sub
   
    ''' <summary>
    ''' The two other combo boxes are copied before the local-tax check, so they follow ComboBox9
    ''' even for states without local tax.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        Dim strSQL As String = String.Empty
        Dim blnResult As Boolean = False
        ComboBox10.Text = ComboBox9.Text
        ComboBox11.Text = ComboBox9.Text

        ' Whether the local grids are shown depends on an exact match of the combo text in
        ' listStateWithLocalTax.
        blnResult = listStateWithLocalTax.Contains(ComboBox9.Text)
        If blnResult = True Then
            C1FlexGrid7.Visible = True
            C1FlexGrid8.Visible = True
          
            strSQL = "SELECT cCity ,cLocalTaxCode FROM tblLocalTaxRate"
            ' Both grids query cCity from tblLocalTaxRate but take different code columns, and the
            ' last GetLocalityList argument is True here and False for the withholding grid.
            Dim argMcd As New MultiColumnDictionary(strSQL, 1, False)
            GetLocalityList(argMcd, ComboBox9.Text, True)
            C1FlexGrid7.Cols(0).DataMap = argMcd

            strSQL = "SELECT cCity ,cLocalWithholdingTaxCode FROM tblLocalTaxRate"
            Dim argMcd_1 As New MultiColumnDictionary(strSQL, 1, False)
            GetLocalityList(argMcd_1, ComboBox9.Text, False)
            C1FlexGrid8.Cols(0).DataMap = argMcd_1
        Else
            ' Hiding the grids leaves the DataMaps set by an earlier selection in place.
            C1FlexGrid7.Visible = False
            C1FlexGrid8.Visible = False
        End If
        

    End Sub
    Private Sub C1FlexGrid4_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid4.AfterEdit

        Select Case e.Col
            ' Only column 4 is normalized; edits in other columns pass through unchanged.
            Case 4
                Dim strVal As String = String.Empty
                Dim time_parts As String() ' String array to store the split values
                Dim decVal As Decimal = 0


                strVal = C1FlexGrid4(e.Row, e.Col).ToString.Trim & ""

                If strVal.Length > 0 Then
                    If strVal.Contains(":") Then
                        ' Split the time string by the colon delimiter
                        time_parts = strVal.Split(":")
                        ' "7:30" gives 30/60 + 7 = 7.5. Val reads only leading digits, so
                        ' "7:30:15" uses the first two parts, and text such as "ab:cd" yields 0.
                        decVal = (Val(time_parts(1)) / 60) + Val(time_parts(0))
                    Else
                        If IsNumeric(strVal) Then
                            ' A plain number is rounded to two places, for example "2.456" becomes
                            ' 2.46.
                            decVal = CDec(FormatNumber(strVal, 2))
                        End If

                    End If

                    ' A zero result, which includes unparseable text, clears the cell. Otherwise
                    ' the value is written back with two decimals, so 7.5 becomes "7.50".
                    If decVal = 0 Then
                        C1FlexGrid4(e.Row, e.Col) = ""
                    Else
                        C1FlexGrid4(e.Row, e.Col) = FormatNumber(decVal, 2)
                    End If

                End If


        End Select
    End Sub
End Class
