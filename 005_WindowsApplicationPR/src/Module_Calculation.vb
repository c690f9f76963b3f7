Imports System.Data.SqlClient
Imports System.Math

Partial Module Module_Calculation


    'Este Método es el encargado de obtener el monto total de un Tipo de Deducción en un rango de fechas específico, 
    'los parámetros de entrada son: la fecha de inicio, la fecha final y el Id del Tipo de Deducción específico.
    Friend Function GetDeductionAmountForPostToGL(datBeginDate As Date, datEndDate As Date, idDeduction As Long) As Decimal
        Dim decResult As Decimal = 0D

        Try
            Using db As New MyDatabaseContext(Utility.g_strConnectionString) With {.ObjectTrackingEnabled = False}

                ' Inclusive date range over unposted regular checks; the nullable cast lets an
                ' empty match come back as no sum.
                decResult = If((From target In db.Main_CheckRegister
                             From targetDed In db.PR_DeductionInformation
                             Where targetDed.PostID = target.Id AndAlso
                             target.CheckType = CheckTypeEnum.Wages AndAlso
                             target.GLPosted = 0 AndAlso
                             (target.CheckDate >= datBeginDate AndAlso target.CheckDate <= datEndDate) AndAlso
                             targetDed.IdDescription = idDeduction).
                             Sum(Function(m) CType(m.targetDed.Amount, Decimal?)), 0D)

            End Using

            Return decResult

        Catch ex As Exception
            ' Any failure is passed on to the caller rather than reported as no deductions.
            Throw
        End Try
    End Function


    Friend Function GetFirstDateForVacationAndSickTime(datAsOfDate As Date, datDateHired As Date) As Date

        Dim datFirstDateForPostVacationAndSick As Date

        ' Hired in the as-of year: accrual starts on the hire date itself.
        If datDateHired.Year = datAsOfDate.Year Then
            datFirstDateForPostVacationAndSick = datDateHired
        Else
            datFirstDateForPostVacationAndSick = New Date(datAsOfDate.Year, datDateHired.Month, Min(datDateHired.Day, Date.DaysInMonth(datAsOfDate.Year, datDateHired.Month)))
            ' Strictly later only, so an as-of date on the anniversary falls back a year. Hired
            ' June 10: as-of in August gives June 10 this year; as-of in March gives June 10 last
            ' year.
            If datAsOfDate > datFirstDateForPostVacationAndSick Then
                datFirstDateForPostVacationAndSick = datFirstDateForPostVacationAndSick
            Else
                datFirstDateForPostVacationAndSick = New Date(datAsOfDate.Year - 1, datDateHired.Month, Min(datDateHired.Day, Date.DaysInMonth(datAsOfDate.Year - 1, datDateHired.Month)))
            End If
        End If

        Return datFirstDateForPostVacationAndSick

    End Function

End Module
