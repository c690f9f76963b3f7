' Edits one name in a small dialog. When m_MyDefaultID is set, the form shows that id and name and
' saving updates the existing record; otherwise saving inserts a new one. Each save routine opens
' its own database context from g_strConnectionString, applies txtName.Text, submits, and closes
' the form only after the submit succeeds. The caller must set m_MyForm, and also m_MyDefaultID
' and m_MyName for an edit, before the form loads.
Option Explicit On
Imports C1.Win.C1Input
Friend Class PR_PrintBlankCheck
    ''' <summary>
    ''' Selects which save routine the OK button runs; that button handles only _PR_MiscDed.
    ''' </summary>
    Public m_MyForm As AME_Form
    ''' <summary>
    ''' A non-Nothing value puts the form in edit mode and is the key of the record to change;
    ''' Nothing means insert.
    ''' </summary>
    Public m_MyDefaultID As String = Nothing 'Used for updating
    Public m_MyName As String = Nothing

#Region "Update"
    Private Sub UpdateDepartment()
        Try
            With Me
                Dim tb As New MyDatabaseContext(g_strConnectionString)

                '1. Department
                Dim ResultDepartment = (From a As Main_Departments In tb.Main_Departments _
                                        Where a.DepartmentID = m_MyDefaultID Select a).FirstOrDefault

                '4. Applying new values
                If ResultDepartment IsNot Nothing Then
                    With ResultDepartment
                        ' Prefixing "" turns a Nothing text into an empty string.
                        .DepartmentName = "" & txtName.Text
                    End With

                    tb.SubmitChanges()
                    ' The form closes only when the record was found and saved; if no record
                    ' matches, the dialog stays open.
                    .Close()
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateMiscDed()
        Try
            With Me
                Dim tb As New MyDatabaseContext(g_strConnectionString)

                '1. Misc deduction
                Dim ResultMiscDed = (From a As PR_MiscDeduction In tb.PR_MiscDeduction _
                                     Where a.Id = m_MyDefaultID).FirstOrDefault

                '4. Applying new values
                If ResultMiscDed IsNot Nothing Then
                    With ResultMiscDed
                        ' The new name is written to the linked PR_Descriptions row, not to the
                        ' deduction row itself.
                        .PR_Descriptions.Description = "" & txtName.Text
                    End With

                    tb.SubmitChanges()
                    .Close()
                End If
            End With
        Catch ex As Exception
            ' Resetting DialogResult keeps a modally shown form open after the error.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            MsgBox("Problem occur : " & ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub
#End Region

#Region "Add New"
    Private Sub AddNewDepartment()
        Try
            With Me
                Dim tb As New MyDatabaseContext(g_strConnectionString)

                'insert main
                Dim schedule As New Main_Departments With {
                    .DepartmentID = "" & txtID.Text,
                    .DepartmentName = "" & txtName.Text
                }
                tb.Main_Departments.InsertOnSubmit(schedule)

                'done
                tb.SubmitChanges()
                ' This close is skipped if SubmitChanges throws.
                .Close()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AddNewMiscDed()
        Try
            With Me
                Dim tb As New MyDatabaseContext(g_strConnectionString)

                'insert to pr_descriptions
                Dim newDescription As New PR_Descriptions With {.CodeID = 4}
                newDescription.Description = "" & txtName.Text
                tb.PR_Descriptions.InsertOnSubmit(newDescription)
                ' Submitting here lets the database assign newDescription.Id before it is copied
                ' into IdDescription below.
                tb.SubmitChanges()

                'insert to PR_MiscDeduction
                Dim miscDed As New PR_MiscDeduction With {.IdDescription = newDescription.Id}
                ' If the second submit fails, the description row from the first submit is already
                ' stored.
                tb.PR_MiscDeduction.InsertOnSubmit(miscDed)
                tb.SubmitChanges()

                'done
                .Close()
            End With
        Catch ex As Exception
            ' This routine and UpdateMiscDed report failures. The other save routines discard
            ' exceptions silently.
            MsgBox("Problem occur : " & ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub
#End Region

#Region "Event"
    Private Sub AddNewItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            '0. Visual Styles
            .VisualStyle = g_ProgramVisualStyle

            '1. Clear
            If m_MyDefaultID IsNot Nothing Then
                ' In edit mode the ID is the record key, so it is shown read-only.
                .txtID.Enabled = False
                .txtID.Text = m_MyDefaultID
                .txtName.Text = m_MyName
            End If
            ' Misc deduction IDs are never typed by the user, so the field stays disabled even
            ' when adding.
            If m_MyForm = AME_Form._PR_MiscDed Then .txtID.Enabled = False
        End With
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        'PR_Misc Tab
        Select Case m_MyForm
            'Misc Ded
            Case AME_Form._PR_MiscDed
                ' With a default ID the existing deduction is renamed; without one, a new
                ' description and deduction pair is created.
                If m_MyDefaultID IsNot Nothing Then UpdateMiscDed() Else AddNewMiscDed()
        End Select
    End Sub
#End Region

End Class
