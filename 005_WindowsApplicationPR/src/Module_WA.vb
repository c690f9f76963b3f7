''' <summary>
''' Opens a new PR_RiskClassSetup form modally, blocking the caller until it closes.
''' </summary>
Module Module_WA
    Friend Sub OpenWashingtonRiskClassScreen()
        Dim New_rc As New PR_RiskClassSetup
        If New_rc.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
    End Sub

End Module
