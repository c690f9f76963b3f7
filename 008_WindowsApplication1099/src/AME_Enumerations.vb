''' <summary>
''' Enumerations for forms.
''' </summary>
Public Enum AME_Form
    ''' <summary>
    ''' Values count up from zero in declaration order, so reordering renumbers them.
    ''' </summary>
    _Vendors
    _Print_1096
    _Print_1099
    _Entries
End Enum
''' <summary>
''' Enumerations for status.
''' </summary>
Public Enum AME_Status
    _Add
    _Update
    _Delete
End Enum
