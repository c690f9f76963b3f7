''' <summary>
''' Carries one GL posting's debit and credit ids, text fields and total amount.
''' </summary>
Public Class Class_ListPostToGL
    Public Property idDebit As Long
    Public Property idCredit As Long
    Public Property strDescription As String
    Public Property strCheckNumber As String
    Public Property strDepartment As String
    Public Property dblTotalAmount As Decimal
End Class
