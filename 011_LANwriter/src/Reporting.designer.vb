Option Strict On
Option Explicit On


Partial Public Class Reporting
End Class
