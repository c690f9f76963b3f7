Partial Class NY_NYS_45_ATT_19

    ' The attachment's heading: the employer's unemployment insurance number, name, the quarter
    ' ending date and the federal ID.
    Private Sub RetrieveInfomation()
        Dim htCompany As New Hashtable
        RetrieveCompanyInfomation(htCompany)
        Dim datLastDay As Date = New Date(g_Year, (g_Quarter - 1) * 3 + 1, 1).AddMonths(3).AddDays(-1)
        TextBox1.Text = GetStateID(g_strState, PR_StateIDType._SUIID)
        TextBox2.Text = htCompany(eNumCompanyInfoColumns.eBusinessName) & ""
        TextBox3.Text = datLastDay.ToShortDateString
        TextBox4.Text = htCompany(eNumCompanyInfoColumns.eFederalID) & ""
    End Sub
End Class
