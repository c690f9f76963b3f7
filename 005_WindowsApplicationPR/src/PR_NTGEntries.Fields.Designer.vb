Partial Class PR_NTGEntries
    ' Fields the form code uses, declared as its twin forms declare them.
    Private rm As New KeyText
End Class
