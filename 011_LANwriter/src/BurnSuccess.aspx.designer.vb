Option Strict On
Option Explicit On


Partial Public Class burnsuccess
End Class
