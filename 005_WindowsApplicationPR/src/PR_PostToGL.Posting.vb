Partial Class PR_PostToGL

    ' Whether the period has payroll checks that are not posted to the general ledger yet.
    Private Function CheckPayrollEntries(ByVal datFirstDay As Date, ByVal datLastDay As Date) As Boolean
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Return (From c In db.Main_CheckRegister
                    Where c.CheckType = CheckTypeEnum.Wages And c.CheckDate >= datFirstDay And c.CheckDate <= datLastDay And
                          Not c.GLPosted.GetValueOrDefault And Not c.CheckVoid.GetValueOrDefault).Any
        End Using
    End Function

    ' Marks the period's checks whose posting flag was never set as not posted, so the expense and
    ' deposit look-ups, which ask for checks not posted, find them.
    Private Sub UpdateTableInformation(ByVal datFirstDay As Date, ByVal datLastDay As Date)
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ExecuteCommand("UPDATE Main_CheckRegister SET GLPosted = 0 WHERE GLPosted IS NULL AND CheckDate >= {0} AND CheckDate <= {1}", datFirstDay, datLastDay)
        End Using
    End Sub

    ' Posts each line of the grid (1 debit account, 2 credit account, 3 description, 4 check
    ' number, 6 amount) as a general ledger entry of the posting lngPostID: the entry, a debit detail
    ' and a credit detail of the amount. The totals row (its description empty) is left out.
    Private Sub PostPayrollEntries(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal dtLedger As DataTable, ByVal dtLedgerDetails As DataTable,
                                   ByVal lngIdentity As Long, ByVal lngIdentityDetails As Long, ByVal lngPostID As Long, ByVal datPost As Date)
        Using db As New MyDatabaseContext(g_strConnectionString)
            For i As Integer = fg.Rows.Fixed To fg.Rows.Count - 1
                If fg(i, 3) Is Nothing OrElse fg(i, 6) Is Nothing OrElse Val(fg(i, 6)) = 0 Then Continue For
                Dim amount As Decimal = CDec(Val(Replace(fg(i, 6).ToString, ",", "")))
                Dim entry As New GL_Ledger With {.EntryDate = datPost, .CheckNumber = fg(i, 4) & "", .VendorItemDesc = fg(i, 3).ToString,
                                                 .TotalAmount = amount, .PostID = lngPostID, .UserID = g_UserID, .CreateDate = Now}
                entry.GL_LedgerDetails.Add(New GL_LedgerDetails With {.IdAccount = CLng(Val(fg(i, 1))), .Amount = amount, .Credit = False, .PostID = lngPostID})
                entry.GL_LedgerDetails.Add(New GL_LedgerDetails With {.IdAccount = CLng(Val(fg(i, 2))), .Amount = amount, .Credit = True, .PostID = lngPostID})
                db.GL_Ledger.InsertOnSubmit(entry)
            Next
            db.SubmitChanges()
        End Using
    End Sub
End Class
