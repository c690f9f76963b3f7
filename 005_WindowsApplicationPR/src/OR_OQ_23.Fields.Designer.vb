Partial Class OR_OQ_23
    ' The Oregon paid leave description ID; 0 lets the deposit look-up find it.
    Private lngStateOR_PFL_ID As Long = 0
End Class
