Option Strict On
Option Explicit On


Partial Public Class DatabaseManagement
End Class
