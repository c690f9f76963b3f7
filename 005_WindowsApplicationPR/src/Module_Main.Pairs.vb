' Two-value rows the look-up lists select from the database (Select New si(Of Long, String)(...)),
' each with the member names its readers use.
Friend Class si(Of T1, T2)
    Public Sub New(ByVal id As T1, ByVal description As T2)
        Me.Id = id
        Me.Description = description
    End Sub
    Public Property Id As T1
    Public Property Description As T2
End Class

Friend Class sq(Of T1, T2)
    Public Sub New(ByVal idDescription As T1, ByVal description As T2)
        Me.IdDescription = idDescription
        Me.Description = description
    End Sub
    Public Property IdDescription As T1
    Public Property Description As T2
End Class

Friend Class st(Of T1, T2)
    Public Sub New(ByVal id As T1, ByVal taxCode As T2)
        Me.Id = id
        Me.TaxCode = taxCode
    End Sub
    Public Property Id As T1
    Public Property TaxCode As T2
End Class

' Bound to combo boxes by the names value1 (the value) and value2 (the text shown).
Friend Class sp(Of T1, T2)
    Public Sub New(ByVal value1 As T1, ByVal value2 As T2)
        Me.value1 = value1
        Me.value2 = value2
    End Sub
    Public Property value1 As T1
    Public Property value2 As T2
End Class

Partial Module Module_Main
    ' Where the state tax forms and instructions opened by PrintPdfFileFromPayroll are kept, below
    ' its Documents folder: they sit in that folder itself.
    Friend Class PrintPDFFormPaths
        Friend RootPath As String = ""
        Friend ReportPath As String = ""
    End Class
    Friend ReadOnly g_Print_PDFForm As New PrintPDFFormPaths
End Module
