' Handles ribbon commands on the payroll main form. Most buttons copy ribbon values into shared
' globals such as g_ReportIndex, g_Year and g_Quarter, then open a modal form, so those values are
' set before that form is built. Each such form is disposed once ShowDialog returns, and its
' result is ignored. The state combo box is filled from the comma-separated g_strCustomerStates. A
' change of state switches which state ribbon group is visible, sets the local-tax button, and
' stores the name in g_strState. New York quarterly forms are chosen by tax year, and instruction
' PDFs open from the application folder only when the file exists.
Imports System.Windows.Forms
Imports DialogResult = System.Windows.Forms.DialogResult
Imports System.Drawing.Printing
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports C1.Win.C1BarCode
Imports C1.Win.C1Command
Imports C1.Win.C1Ribbon
Imports System.Drawing.Text


Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' A form shown with ShowDialog is only hidden when it closes, not disposed, so Dispose runs
    ''' after the dialog returns whatever button closed it.
    ''' </summary>
    Private Sub RibbonButton47_Click(sender As Object, e As EventArgs) Handles RibbonButton47.Click
        ' A wait cursor set through Cursor.Current lasts only until the message loop runs again,
        ' so it covers building the form until the dialog appears.
        Cursor.Current = Cursors.WaitCursor
        Dim frmTmp = New PR_PurgeEmployeesInformation()
        If frmTmp.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        frmTmp.Dispose()
    End Sub

    Private Sub RibbonButton4_Click(sender As Object, e As EventArgs) Handles RibbonButton4.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmTmp = New PR_ListEmployees

        If frmTmp.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        frmTmp.Dispose()
    End Sub

    Private Sub RibbonButton48_Click(sender As Object, e As EventArgs) Handles RibbonButton48.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmTmp = New PR_Employee_Template
        If frmTmp.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        frmTmp.Dispose()
    End Sub

    ''' <summary>
    ''' This report gets a year only; g_Quarter keeps whatever value an earlier command left in it.
    ''' </summary>
    Private Sub RibbonButton23_Click(sender As Object, e As EventArgs) Handles RibbonButton23.Click
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 17
        ' Val returns 0 for empty or non-numeric text instead of throwing, so a blank year box
        ' gives g_Year = 0.
        g_Year = Val(RibbonNumericBox5.Text)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        frm.Dispose()
    End Sub

    Private Sub State_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StateComboBox.SelectedIndexChanged
        ' Starts False, so the local-tax button is disabled unless the chosen name passes
        ' IsStateWithLocalTax.
        Dim bolNotExternalState As Boolean = False

        'Local Tax
        If Not IsNothing(myStateRibbonGroup) Then myStateRibbonGroup.Visible = False
        ' A name that IsStateWithLocalTax accepts leaves the button enabled. Any other name
        ' disables it, unless the "Other ..." branch below turns it back on.
        If listStateWithLocalTax.IsStateWithLocalTax(StateComboBox.Text) Then bolNotExternalState = True
        RibbonButton307.Enabled = bolNotExternalState

        ' Each state shows the group of its own returns (the groups are laid out by postal code);
        ' "Other ..." shows the territories' group (W-2GU, W-3SS).
        Select Case StateComboBox.Text

            Case "Alabama"
                myStateRibbonGroup = RibbonGroup7

            Case "Alaska"
                myStateRibbonGroup = RibbonGroup5

            Case "Arizona"
                myStateRibbonGroup = RibbonGroup9

            Case "Arkansas"
                myStateRibbonGroup = RibbonGroup8

            Case "California"
                myStateRibbonGroup = RibbonGroup3

            Case "Colorado"
                myStateRibbonGroup = RibbonGroup10

            Case "Connecticut"
                myStateRibbonGroup = RibbonGroup11

            Case "Delaware"
                myStateRibbonGroup = RibbonGroup13

            Case "District of Columbia"
                myStateRibbonGroup = RibbonGroup12

            Case "Florida"
                myStateRibbonGroup = RibbonGroup14

            Case "Georgia"
                myStateRibbonGroup = RibbonGroup15

            Case "Hawaii"
                myStateRibbonGroup = RibbonGroup17

            Case "Idaho"
                myStateRibbonGroup = RibbonGroup19

            Case "Illinois"
                myStateRibbonGroup = RibbonGroup20

            Case "Indiana"
                myStateRibbonGroup = RibbonGroup21

            Case "Iowa"
                myStateRibbonGroup = RibbonGroup18

            Case "Kansas"
                myStateRibbonGroup = RibbonGroup22

            Case "Kentucky"
                myStateRibbonGroup = RibbonGroup23

            Case "Louisiana"
                myStateRibbonGroup = RibbonGroup24

            Case "Maine"
                myStateRibbonGroup = RibbonGroup27

            Case "Maryland"
                myStateRibbonGroup = RibbonGroup26

            Case "Massachusetts"
                myStateRibbonGroup = RibbonGroup25

            Case "Michigan"
                myStateRibbonGroup = RibbonGroup28

            Case "Minnesota"
                myStateRibbonGroup = RibbonGroup29

            Case "Mississippi"
                myStateRibbonGroup = RibbonGroup31

            Case "Missouri"
                myStateRibbonGroup = RibbonGroup30

            Case "Montana"
                myStateRibbonGroup = RibbonGroup32

            Case "Nebraska"
                myStateRibbonGroup = RibbonGroup35

            Case "Nevada"
                myStateRibbonGroup = RibbonGroup39

            Case "New Hampshire"
                myStateRibbonGroup = RibbonGroup36

            Case "New Jersey"
                myStateRibbonGroup = RibbonGroup37

            Case "New Mexico"
                myStateRibbonGroup = RibbonGroup38

            Case "New York"
                myStateRibbonGroup = RibbonGroup40

            Case "North Carolina"
                myStateRibbonGroup = RibbonGroup33

            Case "North Dakota"
                myStateRibbonGroup = RibbonGroup34

            Case "Oklahoma"
                myStateRibbonGroup = RibbonGroup42

            Case "Ohio"
                myStateRibbonGroup = RibbonGroup41

            Case "Oregon"
                myStateRibbonGroup = RibbonGroup43

            Case "Pennsylvania"
                myStateRibbonGroup = RibbonGroup44

            Case "Puerto Rico"
                myStateRibbonGroup = RibbonGroup45

            Case "Rhode Island"
                myStateRibbonGroup = RibbonGroup46

            Case "South Carolina"
                myStateRibbonGroup = RibbonGroup47

            Case "South Dakota"
                myStateRibbonGroup = RibbonGroup48

            Case "Tennessee"
                myStateRibbonGroup = RibbonGroup49

            Case "Texas"
                myStateRibbonGroup = RibbonGroup50

            Case "Utah"
                myStateRibbonGroup = RibbonGroup51

            Case "Vermont"
                myStateRibbonGroup = RibbonGroup53

            Case "Virginia"
                myStateRibbonGroup = RibbonGroup52

            Case "Washington"
                myStateRibbonGroup = RibbonGroup54

            Case "West Virginia"
                myStateRibbonGroup = RibbonGroup56

            Case "Wisconsin"
                myStateRibbonGroup = RibbonGroup55

            Case "Wyoming"
                myStateRibbonGroup = RibbonGroup57

            Case "Other ..."
                myStateRibbonGroup = RibbonGroup16
        End Select

        ' This runs after the Select, so for "Other ..." it overrides the enabled state worked out
        ' from the local-tax list. The button reads "None" and is enabled whatever the list says.
        If StateComboBox.Text = "Other ..." Then
            RibbonButton307.Text = "None"
            RibbonButton307.Enabled = True
        Else
            RibbonButton307.Text = "No Local Tax"
        End If
        ' The group stays in myStateRibbonGroup after being shown, so the next selection can hide
        ' it at the top of this handler.
        myStateRibbonGroup.Visible = True


        ' Stores the same text the Case labels matched against.
        g_strState = StateComboBox.Text

    End Sub

    ''' <summary>
    ''' Adds one RibbonButton for each comma-separated entry, in list order. Entries are not
    ''' trimmed, so a space after a comma becomes part of the item text, and text must match a Case
    ''' label exactly to pick a group. An empty list still yields one item with empty text.
    ''' </summary>
    Private Sub InitializeStateComboBox()
        Dim s As String
        Dim arr() As String = g_strCustomerStates.Split(",")
        For Each s In arr
            StateComboBox.Items.Add(New RibbonButton(s))
        Next
    End Sub

    ''' <summary>
    ''' The year goes through Val, which tolerates bad text. CInt on the quarter box throws
    ''' InvalidCastException if its text is empty or not numeric.
    ''' </summary>
    Private Sub RibbonButton76_Click(sender As Object, e As EventArgs) Handles RibbonButton76.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 108
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = CInt(RibbonNumericBox2.Text)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as the handler above with a different report index; both read year and quarter
    ''' from the same pair of boxes.
    ''' </summary>
    Private Sub RibbonButton77_Click(sender As Object, e As EventArgs) Handles RibbonButton77.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 18
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = CInt(RibbonNumericBox2.Text)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The path is built under the application's folder, and Process.Start opens the PDF with
    ''' whatever program is associated with it. If the file is missing, nothing happens and no
    ''' message is shown.
    ''' </summary>
    Private Sub RibbonButton229_Click(sender As Object, e As EventArgs) Handles RibbonButton229.Click
        Dim strFileName As String = My.Application.Info.DirectoryPath & "\NY_DTF_45\BACK\NY_NYS_45_1_07_01_Forms_and_Instructions.pdf"
        If (System.IO.File.Exists(strFileName) = True) Then
            System.Diagnostics.Process.Start(strFileName)
        End If
    End Sub

    ''' <summary>
    ''' Picks the form by year: 2025 and later open NY_NYS_45_25, earlier years NY_NYS_45_19. For
    ''' example, 2024 fails g_Year &gt; 2024 and opens NY_NYS_45_19.
    ''' </summary>
    Private Sub RibbonButton174_Click(sender As Object, e As EventArgs) Handles RibbonButton174.Click
        Cursor.Current = Cursors.WaitCursor
        ' CInt here, unlike Val in the report handlers, throws on empty or non-numeric text before
        ' any form is created.
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = CInt(RibbonNumericBox2.Text)

        If g_Year > 2024 Then
            Dim frmTmp = New NY_NYS_45_25()
            If frmTmp.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            frmTmp.Dispose()
        Else
            Dim frmTmp = New NY_NYS_45_19()
            If frmTmp.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            frmTmp.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same open-if-present pattern as RibbonButton229, for another PDF in the same folder.
    ''' </summary>
    Private Sub RibbonButton178_Click(sender As Object, e As EventArgs) Handles RibbonButton178.Click
        Dim strFileName As String = My.Application.Info.DirectoryPath & "\NY_DTF_45\BACK\NY_NYS_45_19_1_15_Instructions_for_Form_NYS-45-ATT.pdf"
        If (System.IO.File.Exists(strFileName) = True) Then
            System.Diagnostics.Process.Start(strFileName)
        End If
    End Sub

    Private Sub RibbonButton177_Click(sender As Object, e As EventArgs) Handles RibbonButton177.Click
        Dim strFileName As String = My.Application.Info.DirectoryPath & "\NY_DTF_45\BACK\NY_NYS_45_1_23_Instructions_for_the_Minimum_Wage_Training_Credit_Form_NYS-45-TC.pdf"
        If (System.IO.File.Exists(strFileName) = True) Then
            System.Diagnostics.Process.Start(strFileName)
        End If
    End Sub

    ''' <summary>
    ''' Only years before 2025 open this attachment form. For 2025 or later the click just sets the
    ''' globals and the wait cursor.
    ''' </summary>
    Private Sub RibbonButton175_Click(sender As Object, e As EventArgs) Handles RibbonButton175.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = CInt(RibbonNumericBox2.Text)
        If g_Year < 2025 Then
            Dim frmTmp = New NY_NYS_45_ATT_19()
            If frmTmp.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            frmTmp.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens its form for any year, after setting the same year and quarter globals as the other
    ''' New York handlers.
    ''' </summary>
    Private Sub RibbonButton176_Click(sender As Object, e As EventArgs) Handles RibbonButton176.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = CInt(RibbonNumericBox2.Text)
        Dim frmTmp = New NY_NYS_1_26()
        If frmTmp.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        frmTmp.Dispose()
    End Sub

    ''' <summary>
    ''' Each time the tab is selected, the state choice returns to the index in
    ''' g_intDefaultIndexState_Setup. The quarter box is set to the current quarter from DatePart,
    ''' which runs 1 to 4, for example 2 for any date in May.
    ''' </summary>
    Private Sub RibbonTab3_Select(sender As Object, e As EventArgs) Handles RibbonTab3.Select
        StateComboBox.SelectedIndex = g_intDefaultIndexState_Setup
        RibbonNumericBox2.Text = DatePart(DateInterval.Quarter, Now).ToString
    End Sub


End Class
