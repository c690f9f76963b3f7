Option Strict On
Option Explicit On

Partial Public Class AR_Shippers

End Class
