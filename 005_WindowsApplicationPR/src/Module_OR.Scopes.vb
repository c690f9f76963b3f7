' Defines plain scope holders for employees and periods, each made of public fields and a copy
' constructor that copies another instance's fields or, given Nothing, leaves the defaults. Nested
' classes narrow the scope step by step (period, then employee, then week), and each week class
' holds a Parent reference that the caller must set.
Partial Module Module_OR
    Partial Friend Class ee
        Friend Class EmployeeScope

            Public EmployeeKey As Long
            Public EmployeeID As Long

            Public Sub New()
            End Sub

            ''' <summary>
            ''' When other is Nothing, both keys stay 0, so New(Nothing) gives the same result as
            ''' New().
            ''' </summary>
            Public Sub New(other As EmployeeScope)
                If other IsNot Nothing Then
                    EmployeeKey = other.EmployeeKey
                    EmployeeID = other.EmployeeID
                End If
            End Sub

            Friend Class EmployeeWeekScope
                Public EmployeeID As Long
                ''' <summary>
                ''' No constructor here assigns Parent, so it is Nothing until a caller sets it.
                ''' </summary>
                Public Parent As EmployeeScope

                ''' <summary>
                ''' Only EmployeeID is copied, so the new instance's Parent is Nothing even when
                ''' other has a Parent.
                ''' </summary>
                Public Sub New(other As EmployeeWeekScope)
                    If other IsNot Nothing Then
                        EmployeeID = other.EmployeeID
                    End If
                End Sub

                Public Sub New()
                End Sub
            End Class
        End Class
    End Class

    Friend Class PeriodScope
        Public PeriodStartDate As Date
        Public PeriodEndDate As Date
        Public PeriodText As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Given Nothing, PeriodText stays Nothing and both dates keep Date's default value of
        ''' 1/1/0001.
        ''' </summary>
        Public Sub New(other As PeriodScope)
            If other IsNot Nothing Then
                PeriodText = other.PeriodText
                PeriodStartDate = other.PeriodStartDate
                PeriodEndDate = other.PeriodEndDate
            End If
        End Sub

        Friend Class PeriodEmployeeScope
            Public EmployeeID As Long

            Public Sub New()
            End Sub

            Public Sub New(other As PeriodEmployeeScope)
                If other IsNot Nothing Then
                    EmployeeID = other.EmployeeID
                End If
            End Sub

            Friend Class PeriodEmployeeWeekScope
                Public EmployeeID As Long
                Public Parent As PeriodEmployeeScope

                ''' <summary>
                ''' As with EmployeeWeekScope, Parent is not copied and starts as Nothing.
                ''' </summary>
                Public Sub New(other As PeriodEmployeeWeekScope)
                    If other IsNot Nothing Then
                        EmployeeID = other.EmployeeID
                    End If
                End Sub

                Public Sub New()
                End Sub
            End Class

        End Class
    End Class
End Module
