' Holds one employee's pay entry (identity, pay method, amount or rate, and several hour totals)
' as public fields, and makes it serializable through ISerializable. The runtime calls
' GetObjectData to write each field under a name taken from AME_Language.RStr. It calls the
' (SerializationInfo, StreamingContext) constructor to read the fields back. The parameterless
' constructor is for ordinary creation and leaves every field at its default.
Imports System.Runtime.Serialization
<Serializable()> Public Class Class_ClientEntries
    Implements ISerializable
    Public EmployeeID As Integer
    Public EmployeeCode As String
    Public EmployeeName As String
    Public EmployeePayMethod As String
    Public EmployeeAmountOrRate As Decimal
    Public EmployeeRegHrs As Decimal
    Public EmployeeOTHrs As Decimal
    Public EmployeeDTHrs As Decimal
    Public EmployeeVacRegHrs As Decimal
    Public EmployeeSickRegHrs As Decimal
    Public EmployeeHolidayRegHrs As Decimal
    ''' <summary>
    ''' Wraps EmployeeAmountOrRate and silently drops negative values, so setting -5 leaves the
    ''' earlier amount unchanged. Direct writes to the public field bypass this check.
    ''' </summary>
    Public Property Salary As Decimal
        Get
            Return EmployeeAmountOrRate
        End Get
        Set(ByVal value As Decimal)
            If value >= 0 Then
                EmployeeAmountOrRate = value
            End If

        End Set
    End Property
    ' Constructor.
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Each getter looks up its value by an RStr-derived name, and a name missing from info makes
    ''' that getter throw, so the stored data must carry every field.
    ''' </summary>
    Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        EmployeeID = info.GetInt64(AME_Language.RStr(16466))
        EmployeeCode = info.GetString(AME_Language.RStr(16490))
        EmployeeName = info.GetString(AME_Language.RStr(16518))
        EmployeePayMethod = info.GetString(AME_Language.RStr(16546))
        EmployeeAmountOrRate = info.GetDecimal(AME_Language.RStr(16584))
        EmployeeRegHrs = info.GetDecimal(AME_Language.RStr(16600))
        EmployeeOTHrs = info.GetDecimal(AME_Language.RStr(16632))
        EmployeeDTHrs = info.GetDecimal(AME_Language.RStr(16662))
        EmployeeVacRegHrs = info.GetDecimal(AME_Language.RStr(16692))
        EmployeeSickRegHrs = info.GetDecimal(AME_Language.RStr(16730))
        EmployeeHolidayRegHrs = info.GetDecimal(AME_Language.RStr(16770))
    End Sub


    ''' <summary>
    ''' The formatter calls this during serialization, and each field is added once under its own
    ''' RStr-derived name.
    ''' </summary>
    Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
        info.AddValue(AME_Language.RStr(16816), EmployeeID)
        info.AddValue(AME_Language.RStr(16840), EmployeeCode)
        info.AddValue(AME_Language.RStr(16868), EmployeeName)
        info.AddValue(AME_Language.RStr(16896), EmployeePayMethod)
        info.AddValue(AME_Language.RStr(16934), EmployeeAmountOrRate)
        info.AddValue(AME_Language.RStr(16950), EmployeeRegHrs)
        info.AddValue(AME_Language.RStr(16982), EmployeeOTHrs)
        info.AddValue(AME_Language.RStr(17012), EmployeeDTHrs)
        info.AddValue(AME_Language.RStr(17042), EmployeeVacRegHrs)
        info.AddValue(AME_Language.RStr(17080), EmployeeSickRegHrs)
        info.AddValue(AME_Language.RStr(17120), EmployeeHolidayRegHrs)
    End Sub
End Class
