Option Strict On
Option Explicit On

Partial Public Class GL_Assets

End Class
