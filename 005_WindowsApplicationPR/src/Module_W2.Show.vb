Partial Module Module_W2

    ''' <summary>
    ''' Shows a W-2 record in a W-2 screen's boxes, each box txtFieldX showing the record's FieldX
    ''' (amounts with two decimals), the box-13 check boxes CheckBox1 to 3 showing Field13_1, 13_3
    ''' and 13_2.
    ''' </summary>
    Friend Sub ShowW2Record(ByVal frm As Form, ByVal w2 As PR_W2Information)
        For Each prop In GetType(PR_W2Information).GetProperties()
            If Not prop.Name.StartsWith("Field") Then Continue For
            Dim boxes() As Control = frm.Controls.Find("txt" & prop.Name, True)
            If boxes.Length = 0 Then Continue For
            Dim value As Object = prop.GetValue(w2, Nothing)
            If TypeOf value Is Decimal Then
                boxes(0).Text = FormatNumber(value, 2)
            Else
                boxes(0).Text = If(value, "").ToString
            End If
        Next
        Dim checks() As String = {"Field13_1", "Field13_3", "Field13_2"}
        For i As Integer = 0 To 2
            Dim boxes() As Control = frm.Controls.Find("CheckBox" & (i + 1).ToString, True)
            Dim value As Object = GetType(PR_W2Information).GetProperty(checks(i)).GetValue(w2, Nothing)
            If boxes.Length > 0 AndAlso TypeOf boxes(0) Is CheckBox Then DirectCast(boxes(0), CheckBox).Checked = (value IsNot Nothing AndAlso CBool(value))
        Next
    End Sub

    ''' <summary>
    ''' Fills a W-2c screen for the employee chosen in its employee grid (row 0, column 1): the
    ''' employer, the employee and the amounts of the W-2 stored for the year, which the correction
    ''' starts from.
    ''' </summary>
    Friend Sub ShowW2cEmployee(ByVal frm As Form, ByVal lngEmployeeId As Long)
        Dim htCompany As New Hashtable
        RetrieveCompanyInfomation(htCompany)
        Dim setText = Sub(strName As String, strValue As String)
                          Dim boxes() As Control = frm.Controls.Find(strName, True)
                          If boxes.Length > 0 Then boxes(0).Text = strValue
                      End Sub
        setText("txtFederalID", htCompany(eNumCompanyInfoColumns.eFederalID) & "")
        setText("txtEmployerName", htCompany(eNumCompanyInfoColumns.eBusinessName) & "")
        setText("txtEmployerAddress1", htCompany(eNumCompanyInfoColumns.eAddress1) & "")
        setText("txtEmployerAddress2", htCompany(eNumCompanyInfoColumns.eAddress2) & "")
        setText("txtEmployerAddress3", htCompany(eNumCompanyInfoColumns.eCity) & ", " & htCompany(eNumCompanyInfoColumns.eState) & " " & htCompany(eNumCompanyInfoColumns.eZip))
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = lngEmployeeId).FirstOrDefault
                If emp Is Nothing Then Exit Sub
                setText("txtEmployeeFName", emp.FName & " " & emp.MInitial)
                setText("txtEmployeeLName", emp.LName & "")
                ' Read by its id: a context without tracking loads no linked rows.
                Dim address = (From a In db.Main_AddressInfo Where a.Id = emp.IdAddress).FirstOrDefault
                If address IsNot Nothing Then
                    setText("txtEmployeeAddress1", address.Address1 & "")
                    setText("txtEmployeeAddress2", address.Address2 & "")
                    setText("txtEmployeeAddress3", address.City & ", " & address.State & " " & address.Zip)
                End If
                Dim intYear As Integer = g_Year
                Dim w2 = (From x In db.PR_W2Information Where x.EmpID = lngEmployeeId And x.Year = intYear).FirstOrDefault
                If w2 IsNot Nothing Then ShowW2Record(frm, w2)
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(2)
        End Try
    End Sub
End Module
