' Implements the StarBurn callback interface and keeps private per-instance state, a tree total
' and an activity number.
Imports clsConstantsManager.clsConstantsManager
Imports clsErrorMessages.clsErrorMessage

Namespace LANwriterWrapper
Public Class CallBack
    Implements StarBurn.IStarBurnCallBack

    Dim CallbackState As Object

    Dim LastInsertTotalTree As Integer

    Dim CurrentActivityNumber As Integer

    Dim currentFileType As Object


End Class

End Namespace
