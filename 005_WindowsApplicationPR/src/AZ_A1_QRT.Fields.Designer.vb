Partial Class AZ_A1_QRT
    ' Fields the form code uses, declared as its twin forms declare them.
    Dim myTaxLiabilityTextBoxArray() As TextBox
    Dim myTextBoxArray1() As TextBox
    Dim myTextBoxArray2() As TextBox
    Dim myTextBoxArray3() As TextBox
End Class
