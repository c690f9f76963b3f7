Option Explicit On

''' <summary>
''' Declares no members, so instances carry no state or behavior.
''' </summary>
Public Class Class_Mail

End Class
