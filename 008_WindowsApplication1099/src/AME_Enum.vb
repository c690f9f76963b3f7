''' <summary>
''' Two enumerations whose members get implicit Integer values counting up from zero.
''' </summary>
Public Enum AME_Form
    _Vendors
    _Print_1096
    _Print_1099
    _Entries
End Enum

''' <summary>
''' _Add is 0, _Update 1, _Delete 2.
''' </summary>
Public Enum AME_Status

    _Add
    _Update
    _Delete
End Enum
