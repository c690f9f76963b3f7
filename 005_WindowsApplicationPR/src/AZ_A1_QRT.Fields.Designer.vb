Partial Class AZ_A1_QRT
    ' Fields the form code uses, declared as its twin forms declare them.
    Dim myTaxLiabilityTextBoxArray() As TextBox
    Dim myTextBoxArray1() As TextBox
    Dim myTextBoxArray2() As TextBox
    Dim myTextBoxArray3() As TextBox
    ' How the tax liability is reported: for the quarter, by month, or by day (the three day grids).
    Dim listTaxLiability As New List(Of String)({"Quarterly", "Monthly", "Daily"})
End Class
