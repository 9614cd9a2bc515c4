Option Strict Off
Option Explicit On

Partial Public Class Main
End Class
