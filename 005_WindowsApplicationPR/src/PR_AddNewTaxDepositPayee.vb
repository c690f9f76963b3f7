' Shows a dialog that either adds a new tax deposit payee record or edits an existing one,
' depending on whether the caller set the payee ID field before showing the form. On load, a set
' ID makes the form read that record into its four text boxes. On OK, the same ID sends the save
' to an update, and otherwise to an insert. Both save paths open their own database context,
' submit, close the form and return True so the OK handler sets DialogResult.OK. Errors appear in
' a message box and the form stays open.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Class PR_AddNewTaxDepositPayee

#Region "Class Member Declarations"
    ''' <summary>
    ''' Callers set this before the form loads. Nothing means add mode, and any other value must
    ''' convert to Double because it is matched against the record Id.
    ''' </summary>
    Public m_TaxDepositPayeeID As String
#End Region

#Region "Button Click Events"
    ''' <summary>
    ''' Close tax deposit payee form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ActClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save tax deposit form data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ActOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOK.Click
        ' A failed save returns False, so DialogResult stays unset and the user can correct the
        ' fields and press OK again.
        If Not IsNothing(m_TaxDepositPayeeID) Then
            If UpdateTaxDepositPayee() = True Then
                Me.DialogResult = DialogResult.OK
            End If
        Else
            If SaveTaxDepositPayee() = True Then
                Me.DialogResult = DialogResult.OK
            End If
        End If
    End Sub
#End Region

#Region "Form Functions"
    ''' <summary>
    ''' Update Tax Deposit info
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function UpdateTaxDepositPayee() As Boolean
        Dim l_Query As Object
        Try
            Dim l_TaxDeposit_ID = m_TaxDepositPayeeID
            Dim l_MyDatabaseContext As New MyDatabaseContext(g_strConnectionString)
            ' First throws when no row matches, so a missing record reaches the Catch rather than
            ' the IsNothing check. A non-numeric ID such as "abc" also fails in CType and ends in
            ' the Catch.
            l_Query = (From el In l_MyDatabaseContext.PR_TaxDepositPayeeInformation Where el.Id = CType(l_TaxDeposit_ID, Double)).First
            If Not IsNothing(l_Query) Then
                With CType(l_Query, PR_TaxDepositPayeeInformation)
                    ' Appending an empty string turns a Nothing into an empty string, so the
                    ' column never receives a null from these boxes.
                    .PayeeName = TextBox1.Text & ""
                    .AddressLine1 = TextBox5.Text & ""
                    .AddressLine2 = TextBox6.Text & ""
                    .AddressLine3 = TextBox7.Text & ""
                End With
                ' This context tracks objects, so the edits made through the With block above are
                ' written here.
                l_MyDatabaseContext.SubmitChanges()
                Me.Close()
            End If
            Return True
        Catch ex As Exception
            MsgBox("Error occur during updating tax deposit payee.." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Save new tax deposit payee info
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveTaxDepositPayee() As Boolean
        Dim l_TaxDepositPayeeInformation As PR_TaxDepositPayeeInformation
        Try
            Dim l_MyDataBase As New MyDatabaseContext(g_strConnectionString)
            l_TaxDepositPayeeInformation = New PR_TaxDepositPayeeInformation With {
            .PayeeName = TextBox1.Text & "",
            .AddressLine1 = TextBox5.Text & "",
            .AddressLine2 = TextBox6.Text & "",
            .AddressLine3 = TextBox7.Text & ""
            }
            ' InsertOnSubmit only queues the row, and nothing reaches the database until
            ' SubmitChanges on the next line.
            l_MyDataBase.PR_TaxDepositPayeeInformation.InsertOnSubmit(l_TaxDepositPayeeInformation)
            l_MyDataBase.SubmitChanges()
            Me.Close()
            Return True
        Catch ex As Exception
            MsgBox("Error occur during saving tax deposit payee.." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return False
        End Try
    End Function
#End Region

#Region "Main Form"
    Private Sub PR_AddNewTaxDepositPayee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Only edit mode pre-fills the boxes. Add mode starts with them empty.
        If Not m_TaxDepositPayeeID Is Nothing Then RetrieveTaxDepositPayeeInfomation()
    End Sub

    ''' <summary>
    ''' Retrieve tax deposit info and fill the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RetrieveTaxDepositPayeeInfomation()
        Dim l_Query As Object
        Try
            Dim l_TaxDeposit_ID = m_TaxDepositPayeeID
            ' Tracking is turned off because this context only reads, and entities loaded this way
            ' cannot be submitted later.
            Dim l_MyDatabaseContext As New MyDatabaseContext(g_strConnectionString) With {.ObjectTrackingEnabled = False}
            l_Query = (From el In l_MyDatabaseContext.PR_TaxDepositPayeeInformation Where el.Id = CType(l_TaxDeposit_ID, Double)).First
            If Not IsNothing(l_Query) Then
                'Read the tax deposit info database table
                With CType(l_Query, PR_TaxDepositPayeeInformation)
                    ' A null column becomes an empty string, because Nothing combined with an
                    ' empty string gives an empty string.
                    TextBox1.Text = .PayeeName & ""
                    TextBox5.Text = .AddressLine1 & ""
                    TextBox6.Text = .AddressLine2 & ""
                    TextBox7.Text = .AddressLine3 & ""
                End With
            End If
        Catch ex As Exception
            MsgBox("Error occur during retrieving tax deposit payee information.." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
#End Region

End Class
