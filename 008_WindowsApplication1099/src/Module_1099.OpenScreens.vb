' Maps the current form selection and tax year held in Utility to one modal data-entry screen and
' opens it. OpenScreeForm reads Utility.g_My1099Form to choose a case and Utility.g_strYear to
' choose among that case's year-specific screens, then calls one Show_ routine. Each Show_ routine
' builds a new form, shows it as a modal dialog and disposes it after it closes. Both Utility
' values must be set before OpenScreeForm is called, because it takes no parameters. The Boolean
' result only reports whether a screen could be chosen for the year, not what the user did in the
' dialog.
Partial Module Module_1099

    ''' <summary>
    ''' Returns False only when a matched case's year is not above Utility.g_YearNumericBoxMinimum
    ''' and no newer-year branch applies. Otherwise it returns True, whether or not a screen was
    ''' shown. Each Show_ routine blocks on ShowDialog, so this function returns only after the
    ''' chosen screen has closed.
    ''' </summary>
    Friend Function OpenScreeForm() As Boolean
        ' Starts as True, and only the fall-through branches below set it to False, so a selection
        ' that matches no case returns True with nothing shown.
        OpenScreeForm = True
        ' Each case key is the value eHJNYN113 returns for the given number, compared with the
        ' current selection. The first matching case wins.
        Select Case Utility.g_My1099Form
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(7952)
                ' Cases with a single screen accept any year strictly above the minimum. A year
                ' equal to the minimum returns False.
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1098()
                Else
                    OpenScreeForm = False
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(7964)
                ' Year thresholds are tested newest first, so a later year never falls into an
                ' older screen. This newest branch does not consult the minimum, so any year above
                ' 2025 opens the _26 screen whatever the minimum is.
                If Utility.g_strYear > 2025 Then
                    Show_1098_E_26()
                Else
                    ' Below the newest threshold, the minimum still gates the older screen. For
                    ' example, year 2024 with a minimum below 2024 opens Show_1098_E.
                    If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                        Show_1098_E()
                    Else
                        OpenScreeForm = False
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(7980)
                If Utility.g_strYear > 2025 Then
                    Show_1098_T_26()
                Else
                    If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                        Show_1098_T()
                    Else
                        OpenScreeForm = False
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(7996)
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1099_A()
                Else
                    OpenScreeForm = False
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8012)
                If Utility.g_strYear > 2025 Then
                    Show_1099_B_26()
                Else
                    If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                        Show_1099_B()
                    Else
                        OpenScreeForm = False
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8028)
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1099_C()
                Else
                    OpenScreeForm = False
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8044)
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1099_DIV()
                Else
                    OpenScreeForm = False
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8064)
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1099_INT()
                Else
                    OpenScreeForm = False
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8084)
                If Utility.g_strYear > 2025 Then
                    Show_1099_K_26()
                Else

                    If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                        Show_1099_K()
                    Else
                        OpenScreeForm = False
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8100)
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1099_OID()
                Else
                    OpenScreeForm = False
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8120)
                ' This case switches one year earlier than the others: years above 2024 open the
                ' _25 screen, and 2024 and earlier fall through to the older screen.
                If Utility.g_strYear > 2024 Then
                    Show_1099_Q_25()
                Else
                    If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                        Show_1099_Q()
                    Else
                        OpenScreeForm = False
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8136)
                If Utility.g_strYear > 2025 Then
                    Show_1099_R_26()
                Else
                    If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                        Show_1099_R()
                    Else
                        OpenScreeForm = False
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8152)
                If Utility.g_strYear > 2025 Then
                    Show_1099_S_26()
                Else
                    If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                        Show_1099_S()
                    Else
                        OpenScreeForm = False
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8168)
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1099_SA()
                Else
                    OpenScreeForm = False
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8186)
                ' Four year bands are tested from the top down: above 2025 opens _26, 2024 to 2025
                ' opens _24, 2022 to 2023 opens _22, and years above the minimum but at most 2021
                ' open _20.
                If Utility.g_strYear > 2025 Then
                    Show_1099_MISC_26()
                Else
                    ' For example, year 2023 fails the 2025 and 2023 tests, passes the 2021 test
                    ' and opens Show_1099_MISC_22.
                    If Utility.g_strYear > 2023 Then
                        Show_1099_MISC_24()
                    Else
                        If Utility.g_strYear > 2021 Then
                            Show_1099_MISC_22()
                        Else
                            ' If the minimum is 2021 or higher, no year can reach the _20 screen,
                            ' and such years return False.
                            If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                                Show_1099_MISC_20()
                            Else
                                OpenScreeForm = False
                            End If
                        End If
                    End If
                End If
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8208)
                ' Three bands: above 2025 opens _26, 2021 to 2025 opens _21, and years above the
                ' minimum up to 2020 open the screen without a suffix.
                If Utility.g_strYear > 2025 Then
                    Show_1099_NEC_26()
                Else
                    If Utility.g_strYear > 2020 Then
                        Show_1099_NEC_21()
                    Else
                        If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                            Show_1099_NEC()
                        Else
                            OpenScreeForm = False
                        End If
                    End If
                End If
            ' A selection not matched by this or any earlier case skips every branch, and the
            ' function keeps its initial True.
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(8228)
                If Utility.g_strYear > Utility.g_YearNumericBoxMinimum Then
                    Show_1099_PATR()
                Else
                    OpenScreeForm = False
                End If
        End Select
    End Function

    ''' <summary>
    ''' The 1096 screens follow the same open-and-dispose pattern, but OpenScreeForm does not select
    ''' them. A caller picks the year variant directly.
    ''' </summary>
    Friend Sub Show_1096_26()
        Dim frm = New Form_1096_26()
        ' ShowDialog blocks until the form closes. The OK result triggers no action here, so the
        ' caller sees the same outcome however the dialog is closed.
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so Dispose is
        ' called explicitly. A new instance is built on every call.
        frm.Dispose()
    End Sub

    Friend Sub Show_1096_23()
        Dim frm = New Form_1096_23()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1096_20()
        Dim frm = New Form_1096_20()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' OpenScreeForm opens this screen for the case keyed by 7952 when the year is above the
    ''' minimum.
    ''' </summary>
    Friend Sub Show_1098()
        Dim frm = New Form_1098()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1098_E()
        Dim frm = New Form_1098_E()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Chosen for years above 2025. Show_1098_E covers the years from just over the minimum up to
    ''' 2025.
    ''' </summary>
    Friend Sub Show_1098_E_26()
        Dim frm = New Form_1098_E_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1098_T()
        Dim frm = New Form_1098_T()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1098_T_26()
        Dim frm = New Form_1098_T_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_A()
        Dim frm = New Form_1099_A()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_B()
        Dim frm = New Form_1099_B()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_B_26()
        Dim frm = New Form_1099_B_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_C()
        Dim frm = New Form_1099_C()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_NEC()
        Dim frm = New Form_1099_NEC()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' In OpenScreeForm this screen covers years 2021 through 2025.
    ''' </summary>
    Friend Sub Show_1099_NEC_21()
        Dim frm = New Form_1099_NEC_21()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_NEC_26()
        Dim frm = New Form_1099_NEC_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_OID()
        Dim frm = New Form_1099_OID()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_DIV()
        Dim frm = New Form_1099_DIV()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_INT()
        Dim frm = New Form_1099_INT()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_K()
        Dim frm = New Form_1099_K()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_K_26()
        Dim frm = New Form_1099_K_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Reached only for years above the minimum and at most 2021.
    ''' </summary>
    Friend Sub Show_1099_MISC_20()
        Dim frm = New Form_1099_MISC_20()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_MISC_22()
        Dim frm = New Form_1099_MISC_22()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_MISC_24()
        Dim frm = New Form_1099_MISC_24()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_MISC_26()
        Dim frm = New Form_1099_MISC_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_PATR()
        Dim frm = New Form_1099_PATR()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_Q()
        Dim frm = New Form_1099_Q()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Chosen for years above 2024, one year earlier than the switch to the _26 screens in other
    ''' cases.
    ''' </summary>
    Friend Sub Show_1099_Q_25()
        Dim frm = New Form_1099_Q_25()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_R()
        Dim frm = New Form_1099_R()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_R_26()
        Dim frm = New Form_1099_R_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_S()
        Dim frm = New Form_1099_S()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Friend Sub Show_1099_S_26()
        Dim frm = New Form_1099_S_26()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Single-screen case: opened for every year above the minimum.
    ''' </summary>
    Friend Sub Show_1099_SA()
        Dim frm = New Form_1099_SA()
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

End Module
