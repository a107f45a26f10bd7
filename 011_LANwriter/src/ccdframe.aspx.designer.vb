Option Strict On
Option Explicit On

Partial Public Class ccdframe
End Class
