' Loads and saves a company's direct-deposit settings. At load, the business record with Id 1
' fills the bank and company text boxes, and the PR_TaxDirectDepositInfo rows fill a grid, federal
' in row 1 and state in row 2. OK writes the company record first and, only if that succeeds,
' either inserts or updates the federal and state rows. A flag chooses between the two; it is set
' when rows were found at load or have just been inserted. Each method opens its own data context
' from g_strConnectionString.
Imports C1.Win
Imports Microsoft.VisualBasic.CallType
Imports C1.Win.C1Command
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports C1.Win.C1Input
Imports System.Linq


Friend Class PR_DirectDepositCompanyInfo

    ''' <summary>
    ''' True once any PR_TaxDirectDepositInfo row exists at load or has been inserted by this form,
    ''' so OK updates the existing rows instead of inserting new ones.
    ''' </summary>
    Private m_blnFlagFederalAndStateUpdate As Boolean = False

    ''' <summary>
    ''' Set by UpdateCompanyInformation when its save throws, so ActOk_Click stops before writing
    ''' the federal and state rows; reset at the start of each OK click.
    ''' </summary>
    Private m_blnCompanySaveFailed As Boolean = False


    ''' <summary>
    ''' Closes without saving, so any edits in the text boxes and grid are dropped.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub

    Private Sub PR_DirectDepositCompanyInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        'GET STATES COMBO
        Module_Main.GetCustomerStatesList(ComboBox1)


        'RETRIEVE COMPANY INFORMATION
        CompanyRetrieveInfomation()

        'GET FEDERAL AND STATE INFORMATION
        FederalAndStateInformation()

        ' Opens the docking tab on its first page.
        C1DockingTab1.SlideShowPage(0)

    End Sub

    Private Sub FederalAndStateInformation()

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Turning off change tracking suits this read-only lookup; a context set this way
            ' cannot submit changes.
            db.ObjectTrackingEnabled = False

            ' Ordering by Id means later rows overwrite the same grid cells, so if two federal
            ' rows exist, the one with the higher Id is what the grid shows.
            Dim query = (From p In db.PR_TaxDirectDepositInfo _
                       Order By p.Id _
                       Select p.Id, p.FederalTax, p.State, p.AccountNumber, p.RoutingNumber).ToList

            'DETECT IF IT IS ADD OR EDIT
            If query.Count > 0 Then

                m_blnFlagFederalAndStateUpdate = True

                For intcounter As Integer = 0 To query.Count - 1

                    ' Every non-federal row lands in row 2, and its State value replaces the label
                    ' in column 1.
                    If query(intcounter).FederalTax Then 'federal

                        C1FlexGrid1(1, 1) = "Federal"
                        C1FlexGrid1(1, 2) = query(intcounter).RoutingNumber
                        C1FlexGrid1(1, 3) = query(intcounter).AccountNumber

                    Else 'STATE

                        C1FlexGrid1(2, 1) = query(intcounter).State
                        C1FlexGrid1(2, 2) = query(intcounter).RoutingNumber
                        C1FlexGrid1(2, 3) = query(intcounter).AccountNumber

                    End If

                Next

            Else

                ' Grid rows are only labelled here; saving later depends on row position (1
                ' federal, 2 state), not on these labels.
                C1FlexGrid1(1, 1) = "Federal"
                C1FlexGrid1(2, 1) = "State"

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ' With OK disabled, a grid left blank by a failed read cannot be saved over existing
            ' rows.
            ActOk.Enabled = False

        End Try

    End Sub

#Region "WORKING WITH COMPANY INFORMATION"

    Private Sub CompanyRetrieveInfomation()

        'Retrieving Customer Information

        Try

            Dim mydatabase As New MyDatabaseContext(g_strConnectionString)
            Dim MainContacts_currentrecord As Main_BusinessInfo

            With mydatabase

                ' The company is always the Main_BusinessInfo row with Id 1; if it is missing, the
                ' boxes stay empty.
                MainContacts_currentrecord = (From p In .Main_BusinessInfo
                  Where p.Id = 1).FirstOrDefault

            End With

            ' Appending an empty string turns a Nothing field into an empty string, so null
            ' columns show as blank text.
            If MainContacts_currentrecord IsNot Nothing Then

                With MainContacts_currentrecord

                    ' When no direct-deposit name has been saved, the business name is shown
                    ' instead. After the first OK it is saved from TextBox2, so the fallback no
                    ' longer applies.
                    If IsNothing(.DirectDepositName) Then
                        TextBox2.Text = .BusinessName & ""
                    Else
                        TextBox2.Text = .DirectDepositName & ""
                    End If
                    TextBox3.Text = .OwnerName & ""

                    ' Address and phone are shown only; UpdateCompanyInformation does not write
                    ' them back.
                    If .Main_AddressInfo IsNot Nothing Then
                        TextBox4.Text = .Main_AddressInfo.Address1 & ""
                        TextBox5.Text = .Main_AddressInfo.Address2 & ""
                        TextBox6.Text = .Main_AddressInfo.City & ""
                        ComboBox1.Text = .Main_AddressInfo.State & ""
                        MaskedTextBox2.Text = .Main_AddressInfo.Zip & ""
                        MaskedTextBox3.Text = .Main_AddressInfo.Phone & ""
                    End If

                    TextBox1.Text = .NameOfBank & ""
                    TextBox7.Text = .RoutingOrTransitNumber & ""
                    TextBox8.Text = .AccountNumber & ""
                    TextBox9.Text = .OverrideOriginName & ""
                    TextBox10.Text = .OverrideOriginNumber & ""
                    TextBox11.Text = .OverrideRoutingOrTransitNumber & ""
                    TextBox12.Text = .FederalReserveNumber & ""
                    TextBox13.Text = .AlternativeCompanyID & ""


                End With

                MainContacts_currentrecord = Nothing

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The form stays open after OK, so a second click runs again with the flag as left by the
    ''' first.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        'UPDATE COMPANY INFORMATION
        m_blnCompanySaveFailed = False
        UpdateCompanyInformation()
        If m_blnCompanySaveFailed Then Exit Sub

        'UPDATE FEDERAL AND STATE INFORMATION
        If m_blnFlagFederalAndStateUpdate Then

            UpdateFederalAndStateInfo()

        Else

            AddNewFederalAndStateInfo()

        End If

    End Sub

    Private Sub AddNewFederalAndStateInfo()

        'UPDATE FEDERAL AND STATE INFORMATION

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim currentrecord As Object

            ' Row 0 is skipped; with rows 0 to 2, the loop creates one federal record from row 1
            ' and one state record from row 2, each with State set to an empty string.
            For intcounter As Integer = 1 To C1FlexGrid1.Rows.Count - 1

                'create new entry
                currentrecord = New PR_TaxDirectDepositInfo With {.State = ""}

                With currentrecord

                    If intcounter = 1 Then
                        .FederalTax = True
                    Else
                        .FederalTax = False
                        .State = ""
                    End If
                    .RoutingNumber = C1FlexGrid1(intcounter, 2) & ""
                    .AccountNumber = C1FlexGrid1(intcounter, 3) & ""
                    ' New rows get CreateDate; UpdateFederalAndStateInfo sets ChangedDate instead.
                    .CreateDate = Now

                End With

                db.PR_TaxDirectDepositInfo.InsertOnSubmit(currentrecord)

            Next

            ' All inserts go in one SubmitChanges, and the flag is set only after it succeeds, so
            ' a later OK updates these rows instead of inserting again.
            db.SubmitChanges()
            m_blnFlagFederalAndStateUpdate = True

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try

    End Sub

    Private Sub UpdateFederalAndStateInfo()

        'UPDATE FEDERAL AND STATE INFORMATION

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Only the first federal row is updated; any others keep their values.
            Dim currentrecordFederal As PR_TaxDirectDepositInfo = (From p In db.PR_TaxDirectDepositInfo _
                                                         Where p.FederalTax).FirstOrDefault

            'UPDATE FEDERAL
            If currentrecordFederal IsNot Nothing Then

                With currentrecordFederal

                    .RoutingNumber = C1FlexGrid1(1, 2) & ""
                    .AccountNumber = C1FlexGrid1(1, 3) & ""
                    .ChangedDate = Now

                End With

            End If

            'UPDATE STATE
            Dim currentrecordState As PR_TaxDirectDepositInfo = (From p In db.PR_TaxDirectDepositInfo _
                                                         Where Not p.FederalTax AndAlso p.State = "").FirstOrDefault

            If currentrecordState IsNot Nothing Then

                With currentrecordState

                    .RoutingNumber = C1FlexGrid1(2, 2) & ""
                    .AccountNumber = C1FlexGrid1(2, 3) & ""
                    .ChangedDate = Now

                End With

            End If

            ' If neither row was found, nothing is changed and the submit writes nothing.
            db.SubmitChanges()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try

    End Sub

    Private Sub UpdateCompanyInformation()

        'UPDATE COMPANY INFORMATION

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' First throws when no Id 1 row exists; the Catch below then reports it and sets the
            ' failure flag.
            Dim currentrecord As Main_BusinessInfo = (From p In db.Main_BusinessInfo
                                                       Where p.Id = 1).First

            If currentrecord IsNot Nothing Then

                With currentrecord

                    ' Only the direct-deposit and bank fields are written; owner name and address
                    ' are left as stored.
                    .DirectDepositName = TextBox2.Text
                    .NameOfBank = TextBox1.Text & ""
                    .RoutingOrTransitNumber = TextBox7.Text & ""
                    .AccountNumber = TextBox8.Text & ""
                    .OverrideOriginName = TextBox9.Text & ""
                    .OverrideOriginNumber = TextBox10.Text & ""
                    .OverrideRoutingOrTransitNumber = TextBox11.Text & ""
                    .FederalReserveNumber = TextBox12.Text & ""
                    .AlternativeCompanyID = TextBox13.Text & ""
                    .ChangedDate = Now.ToShortDateString


                End With

                db.SubmitChanges()

            End If


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ' Stops ActOk_Click before any federal or state write, so the two tables are not saved
            ' from a half-failed OK.
            m_blnCompanySaveFailed = True

        End Try

    End Sub

#End Region

End Class
