' Reads one PR_W2Information row, chosen by m_W2FormID, through a short-lived read-only database
' context and copies each column into its matching control on the view. Nullable amounts are shown
' with two decimals or left blank, nullable flags become unchecked boxes when null, and code and
' text columns become empty text when null. When no row matches, the controls stay as they were.
' Any exception is reported through AMEMessageBoxShow rather than passed to the caller.
Partial Class PR_W2View

    ' Shows the stored W-2 record m_W2FormID in the boxes UpdateInfo writes back from.
    Private Sub RetrieveInfomation()
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                ' Nothing is written back through this context, so change tracking is switched
                ' off. The context is disposed when the Using block ends.
                db.ObjectTrackingEnabled = False
                ' FirstOrDefault yields Nothing when no row has this Id, and the next line then
                ' exits with every control untouched.
                Dim w2 As PR_W2Information = (From x In db.PR_W2Information Where x.Id.Equals(m_W2FormID) Select x).FirstOrDefault
                If w2 Is Nothing Then Exit Sub
                ' GetValueOrDefault maps a null flag to False, so an unset flag shows an unchecked
                ' box.
                chkVoid.Checked = w2.FieldVoid.GetValueOrDefault
                ' FormatNumber with 2 digits gives two decimals and group separators, so a stored
                ' 1234.5 shows as 1,234.50 where the comma groups thousands. A null amount leaves
                ' the box blank instead of showing 0.00.
                txtField1.Text = If(w2.Field1.HasValue, FormatNumber(w2.Field1.Value, 2), "")
                txtField2.Text = If(w2.Field2.HasValue, FormatNumber(w2.Field2.Value, 2), "")
                txtField3.Text = If(w2.Field3.HasValue, FormatNumber(w2.Field3.Value, 2), "")
                txtField4.Text = If(w2.Field4.HasValue, FormatNumber(w2.Field4.Value, 2), "")
                txtField5.Text = If(w2.Field5.HasValue, FormatNumber(w2.Field5.Value, 2), "")
                txtField6.Text = If(w2.Field6.HasValue, FormatNumber(w2.Field6.Value, 2), "")
                txtField7.Text = If(w2.Field7.HasValue, FormatNumber(w2.Field7.Value, 2), "")
                txtField8.Text = If(w2.Field8.HasValue, FormatNumber(w2.Field8.Value, 2), "")
                txtField10.Text = If(w2.Field10.HasValue, FormatNumber(w2.Field10.Value, 2), "")
                txtField11.Text = If(w2.Field11.HasValue, FormatNumber(w2.Field11.Value, 2), "")
                ' Concatenating with an empty string turns a null code into empty text.
                txtField12_1Code.Text = w2.Field12_1Code & ""
                txtField12_1.Text = If(w2.Field12_1.HasValue, FormatNumber(w2.Field12_1.Value, 2), "")
                txtField12_2Code.Text = w2.Field12_2Code & ""
                txtField12_2.Text = If(w2.Field12_2.HasValue, FormatNumber(w2.Field12_2.Value, 2), "")
                txtField12_3Code.Text = w2.Field12_3Code & ""
                txtField12_3.Text = If(w2.Field12_3.HasValue, FormatNumber(w2.Field12_3.Value, 2), "")
                txtField12_4Code.Text = w2.Field12_4Code & ""
                txtField12_4.Text = If(w2.Field12_4.HasValue, FormatNumber(w2.Field12_4.Value, 2), "")
                ' CheckBox2 reads Field13_3 and CheckBox3 reads Field13_2, so the box order
                ' differs from the column order.
                CheckBox1.Checked = w2.Field13_1.GetValueOrDefault
                CheckBox2.Checked = w2.Field13_3.GetValueOrDefault
                CheckBox3.Checked = w2.Field13_2.GetValueOrDefault
                txtField14_1Code.Text = w2.Field14_1Code & ""
                txtField14_1.Text = If(w2.Field14_1.HasValue, FormatNumber(w2.Field14_1.Value, 2), "")
                txtField14_2Code.Text = w2.Field14_2Code & ""
                txtField14_2.Text = If(w2.Field14_2.HasValue, FormatNumber(w2.Field14_2.Value, 2), "")
                txtField14_3Code.Text = w2.Field14_3Code & ""
                txtField14_3.Text = If(w2.Field14_3.HasValue, FormatNumber(w2.Field14_3.Value, 2), "")
                txtField14_4Code.Text = w2.Field14_4Code & ""
                txtField14_4.Text = If(w2.Field14_4.HasValue, FormatNumber(w2.Field14_4.Value, 2), "")
                txtField15_1.Text = w2.Field15_1 & ""
                txtField15_2.Text = w2.Field15_2 & ""
                txtField16_1.Text = If(w2.Field16_1.HasValue, FormatNumber(w2.Field16_1.Value, 2), "")
                txtField16_2.Text = If(w2.Field16_2.HasValue, FormatNumber(w2.Field16_2.Value, 2), "")
                txtField17_1.Text = If(w2.Field17_1.HasValue, FormatNumber(w2.Field17_1.Value, 2), "")
                txtField17_2.Text = If(w2.Field17_2.HasValue, FormatNumber(w2.Field17_2.Value, 2), "")
                txtField18_1.Text = If(w2.Field18_1.HasValue, FormatNumber(w2.Field18_1.Value, 2), "")
                txtField18_2.Text = If(w2.Field18_2.HasValue, FormatNumber(w2.Field18_2.Value, 2), "")
                txtField19_1.Text = If(w2.Field19_1.HasValue, FormatNumber(w2.Field19_1.Value, 2), "")
                txtField19_2.Text = If(w2.Field19_2.HasValue, FormatNumber(w2.Field19_2.Value, 2), "")
                txtField20_1.Text = w2.Field20_1 & ""
                txtField20_2.Text = w2.Field20_2 & ""
            End Using
        Catch ex As Exception
            ' Controls set before the failure keep their new values, so the form can show part of
            ' a record.
            AMEMessageBoxShow(2)
        End Try
    End Sub
End Class
