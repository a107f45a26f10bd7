' Defines two public integer-backed enums, each member's value equal to its suffix: fourteen
' status codes numbered 0 through 13 and four log levels numbered 0 through 3.
Imports LANwriter
Namespace Global.Common
Module CommonModule

    Public Enum StatusCode As Integer
        Code0 = 0
        Code1 = 1
        Code2 = 2
        Code3 = 3
        Code4 = 4
        Code5 = 5
        Code6 = 6
        Code7 = 7
        Code8 = 8
        Code9 = 9
        Code10 = 10
        Code11 = 11
        Code12 = 12
        Code13 = 13
    End Enum

    Public Enum LogLevel As Integer
        Level0 = 0
        Level1 = 1
        Level2 = 2
        Level3 = 3
    End Enum

End Module
End Namespace
