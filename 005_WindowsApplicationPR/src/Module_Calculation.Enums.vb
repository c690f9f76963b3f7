' Enumerations used by the payroll calculation code to pick wage limits, employee groups, employee
' types and tax flags.
Partial Module Module_Calculation

    ''' <summary>
    ''' FUTA and SUI are aliases for Max_FUTA (1) and Max_SUI (4), so converting 1 or 4 back to a
    ''' name may give either alias.
    ''' </summary>
    Friend Enum enumTypeMaxWages
        Max_FUTA = 1
        Max_FICA = 2
        Max_SDI = 3
        Max_SUI = 4

        Max_SimpleIRA = 5
        Max_401K = 6
        Max_Aux401K = 7 '/*add 18072023: IRC408(p)*/
        Max_AuxSimpleIRA = 8 '/*add 18072023: IRC408(p)*/
        None_Limit = 9 '/* 19042024: No Limit */
        FUTA = Max_FUTA
        SUI = Max_SUI
        WC = 10
        IncomeEmployeeOrEmployerLimit = 11
        SIT = 12
        StandardDeduction = 13
        AdditionalStandardDeduction = 14
        HeadOfHouseHoldAdditionalStandardDeduction = 15
        FILINGSTATUS_MARRIED_WITHHOLD = 16
        FILINGSTATUS_SINGLE_WITHHOLD = 17
        FILINGSTATUS_MARRIED_PERCENT = 18
        FILINGSTATUS_SINGLE_PERCENT = 19
        PERSONALCREDIT = 20
    End Enum

    ''' <summary>
    ''' All is 0, so an unassigned variable of this type already means All.
    ''' </summary>
    Friend Enum enumEmployeeSelect
        All = 0
        Only_941 = 1
        Only_942 = 2
        Only_943 = 3
        Only_1099 = 4
        Except_1099 = 5
        Only_One = 6
        Except_1099_And_CorpOff = 7
        Only_CorpOff_Except_1099 = 8
        EmployeeID = 9
        Department = 10
        Location = 11
        Contract = 12
        Job = 13
        ClassificationLevel = 14
        EmployeeStatusType = 15
    End Enum

    ''' <summary>
    ''' No member is 0, so an unassigned variable matches no employee type.
    ''' </summary>
    Friend Enum enumEmpType
        Emp_941 = 1
        Emp_942 = 2
        Emp_943 = 3
        Emp_1099 = 4
    End Enum

    ''' <summary>
    ''' Values are implicit, counting from FWT = 0, so OLocal is 8 and WC is 11; inserting a member
    ''' renumbers everything after it.
    ''' </summary>
    Friend Enum enumFlag
        FWT
        FICA
        FUTA
        MED
        SWT
        SUI
        SDI
        Local
        ' add 24062020
        OLocal

        EFICA
        EMED
        WC
    End Enum

End Module
