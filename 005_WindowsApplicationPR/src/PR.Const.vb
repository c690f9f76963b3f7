''' <summary>
''' Shares names with PR_Subject but not values (_SWT is 3 here, 5 there), so map between them by
''' name, never by integer.
''' </summary>
Public Enum PR_CalculationWages
    _FWT = 0
    _SocialSecurity = 1
    _Medicare = 2
    _SWT = 3
    _StateOther = 4
    _Local = 5
    _LocalOther = 6
    _SUI = 7
    ''' <summary>
    ''' PR_Subject has no member named _FML (its family-leave entry is _PFL = 13), so a name-based
    ''' mapping finds no counterpart for this value.
    ''' </summary>
    _FML = 8
End Enum
''' <summary>
''' Values run contiguously from 15 to 23; _FICA (18) is a separate value from _SocialSecurity (16)
''' and _Medicare (17).
''' </summary>
Public Enum PR_DeductionDefault
    _FederalWT = 15
    _SocialSecurity = 16
    _Medicare = 17
    _FICA = 18
    _FUTA = 19
    _StateWT = 20
    _StateOther = 21
    _Local = 22
    _LocalOther = 23
End Enum
Public Enum PR_EmployeeType
    _941 = 0
    _942 = 1
    _943 = 2
    _1099 = 3
End Enum
''' <summary>
''' Only selected pay types are named, with gaps at 8 and 10 through 12, so a numeric value outside
''' this list has no name here.
''' </summary>
Public Enum PR_PayTypeDefault
    _Tips_Cash = 5
    _Tips_Charge = 6
    _Allocated_Tips = 7
    _Fringe_Benefits_Plus_And_Minus = 9
    _Overtime = 13
    _Double_Time = 14
End Enum
Public Enum PR_StateIDType
    _SWTID = 0
    _SUIID = 1
    _PFMLID = 2
    ''' <summary>
    ''' These three are aliases with the same values as the underscored members, so
    ''' PR_StateIDType.State equals _PFMLID (2).
    ''' </summary>
    SWT = _SWTID
    SUI = _SUIID
    State = _PFMLID
End Enum
Public Enum PR_Subject
    _FWT = 0
    _SocialSecurity = 1
    _Medicare = 2
    _FICA = 3
    _FUTA = 4
    _SWT = 5
    _StateOther = 6
    _SUI = 7
    _Local = 8
    _LocalOther = 9
    _WC = 10
    _Agricultural = 11
    _OtherEmploymentTax = 12
    _PFL = 13
    ''' <summary>
    ''' All (14) is one above the highest distinct subject value, _PFL (13).
    ''' </summary>
    All = 14
    ''' <summary>
    ''' Every member from here down is an alias for an earlier value, e.g. tbl_PR_S_State = _SWT =
    ''' 5; for a shared value, .NET does not define which name ToString returns.
    ''' </summary>
    FUTA = _FUTA
    FICA = _FICA
    _City = _Local
    _OCity = _LocalOther
    State_Withholding = _SWT
    State_Unemployment = _SUI
    State_Other = _StateOther
    State_Local = _Local
    State_OtherLocal = _LocalOther
    Other_Employment_Tax = _OtherEmploymentTax
    Agricultural_Tax = _Agricultural
    State_Family_Leave = _PFL
    tbl_PR_StandardTaxWithHold = _FWT
    tbl_PR_S_FUTA = _FUTA
    tbl_PR_S_FICA = _FICA
    tbl_PR_S_State = _SWT
    tbl_PR_S_SUI = _SUI
    tbl_PR_S_Other = _StateOther
    tbl_PR_S_Local = _Local
    tbl_PR_S_OtherLocal = _LocalOther
    tbl_PR_S_OtherEmploymentTax = _OtherEmploymentTax
    tbl_PR_S_Agricultural = _Agricultural
    tbl_PR_S_FamLeaveTax = _PFL
End Enum
''' <summary>
''' Declared out of numeric order and skipping 37. [Enum].GetValues returns values sorted, so that
''' order differs from this listing.
''' </summary>
Public Enum PR_TaxDepositTypeDefault
    _Federal_Tax = 27
    _FICA = 28
    _FUTA = 29
    _Agricultural = 30
    _State_Withholding = 31
    _State_Other = 32
    _SUI = 33
    _OtherEmploymentTax = 34
    _Federal_Electronic_Deposit = 38
    _FUTA_Electronic_Deposit = 39
    _State_Electronic_Deposit = 40
    ''' <summary>
    ''' These fill 35 and 36, between _OtherEmploymentTax (34) and the electronic-deposit values
    ''' starting at 38.
    ''' </summary>
    _State_Local = 35
    _State_OtherLocal = 36
End Enum
