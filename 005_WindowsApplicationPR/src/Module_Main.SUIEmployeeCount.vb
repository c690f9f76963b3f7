
' Counts SUI-flagged employees for one state over a date range by joining employee records to the
' check register in the database, then testing the state in memory before counting.
Partial Module Module_Main


  ''' <summary>
  ''' Returns how many distinct employees flagged for SUI with this SUI state (name or code) got a check between
  ''' the two dates, both ends included, and never counts EmpType 3.
  ''' </summary>
  Friend Function GetNumberOfEmployeesSubjecttoSUIForState(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String, Optional ByVal ClassEmployee As Integer = 0) As Integer
    Dim i As Integer = 0

    Dim db As New MyDatabaseContext(g_strConnectionString)

    ' The queries here only read, so change tracking is switched off and no row this context loads
    ' is held for later updates.
    db.ObjectTrackingEnabled = False

    Try
      ' The default of 0 means no class was asked for: classes 1, 4 and 5 are dropped, and an
      ' employee with no class reads as 0 through GetValueOrDefault and is kept. Any other value
      ' keeps only that class; there a Nothing class does not compare equal, so such employees are
      ' left out.
      If ClassEmployee = 0 Then

        ' Employees with this main SUI state, leaving out classes 1, 4 and 5
        If True Then

          ' Distinct over (Id, SUICode) runs in SQL, so an employee with three checks in the range
          ' counts once. AsEnumerable then moves the IsSameState test into memory, where it runs
          ' on each distinct pair.
          Dim qGet_Employees_SUI = (From ee In db.PR_EmployeeInfo
                              Join C In db.Main_CheckRegister On ee.Id Equals C.IdEmployee
                              Where C.CheckDate >= datFirstDay _
                                    And C.CheckDate <= datLastDay _
                                    And ee.SUI _
                                    And ee.EmpType <> PR_EmployeeType._1099 _
                                    And ee.Class.GetValueOrDefault <> 1 _
                                    And ee.Class.GetValueOrDefault <> 4 _
                                    And ee.Class.GetValueOrDefault <> 5 _
                              Select ee.Id, ee.SUICode).Distinct.AsEnumerable.Where(Function(e) IsSameState(e.SUICode, strState))

          If qGet_Employees_SUI IsNot Nothing Then
            ' Count is where the deferred query actually runs, so any database error surfaces here
            ' and falls to the Catch.
            i = qGet_Employees_SUI.Count()
          End If
        Else

          ' EMPLOYEES WITH MAIN STATE FILING FOR STATE SUI
          Dim qGet_Employees_SUI = (From ee In db.PR_EmployeeInfo
                                    Join C In db.Main_CheckRegister On ee.Id Equals C.IdEmployee
                                    Where C.CheckDate >= datFirstDay.ToShortDateString _
                                          And C.CheckDate <= datLastDay.ToShortDateString _
                                          And ee.SUI _
                                          And ee.SUICode = strState _
                                          And ee.EmpType <> PR_EmployeeType._1099 _
                                    Select ee.Id).Distinct

          If qGet_Employees_SUI IsNot Nothing Then
            i = qGet_Employees_SUI.Count()
          End If

        End If

      Else

        ' Employees with this main SUI state in the given class only
        Dim qGet_Employees_SUI = (From ee In db.PR_EmployeeInfo
                                Join C In db.Main_CheckRegister On ee.Id Equals C.IdEmployee
                                Where C.CheckDate >= datFirstDay _
                                        And C.CheckDate <= datLastDay _
                                        And ee.SUI _
                                        And ee.EmpType <> PR_EmployeeType._1099 _
                                        And ee.Class = ClassEmployee _
                                    Select ee.Id, ee.SUICode).Distinct.AsEnumerable.Where(Function(e) IsSameState(e.SUICode, strState))

        If qGet_Employees_SUI IsNot Nothing Then
          ' As in the unfiltered case, only the class-filtered pairs that pass the in-memory state
          ' test are counted.
          i = qGet_Employees_SUI.Count()
        End If

      End If

      Return i

    Catch exp As Exception
      ' Any failure, such as a lost connection, returns 0, which looks the same as a state with no
      ' matching employees.
      Return 0
    End Try
  End Function

End Module
