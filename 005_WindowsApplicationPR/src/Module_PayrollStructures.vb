''' <summary>
''' Defines three value types, each holding one string and then five, two or one decimal values,
''' which a constructor copies in argument order. Nothing here computes or checks the values.
''' </summary>
Module Module_PayrollStructures
    Public Structure CheckPayInformationStruct
        ''' <summary>
        ''' Dim inside a Structure makes the field Public, so callers read _p1 and the rest
        ''' directly.
        ''' </summary>
        Dim _p1 As String
        Dim _p2 As Decimal
        Dim _p3 As Decimal
        Dim _p4 As Decimal
        Dim _p5 As Decimal
        Dim _p6 As Decimal
        ''' <summary>
        ''' Structures also keep the parameterless constructor, which leaves _p1 as Nothing and
        ''' every Decimal at zero.
        ''' </summary>
        Public Sub New(ByVal p1 As String, ByVal p2 As Decimal, ByVal p3 As Decimal, ByVal p4 As Decimal, ByVal p5 As Decimal, ByVal p6 As Decimal)
            _p1 = p1
            _p2 = p2
            _p3 = p3
            _p4 = p4
            _p5 = p5
            _p6 = p6
        End Sub
    End Structure
    Public Structure CheckDedInformationStruct
        Dim _p1 As String
        Dim _p2 As Decimal
        Dim _p3 As Decimal
        Public Sub New(ByVal p1 As String, ByVal p2 As Decimal, ByVal p3 As Decimal)
            _p1 = p1
            _p2 = p2
            _p3 = p3
        End Sub
    End Structure
    Public Structure CheckTaxDepositInformationStruct
        Dim _p1 As String
        Dim _p2 As Decimal
        Public Sub New(ByVal p1 As String, ByVal p2 As Decimal)
            _p1 = p1
            _p2 = p2
        End Sub
    End Structure
End Module
