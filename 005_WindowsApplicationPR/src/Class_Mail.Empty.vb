Option Explicit On

''' <summary>
''' Declares no members, so instances carry no state or behavior.
''' </summary>
Partial Public Class Class_Mail

End Class
