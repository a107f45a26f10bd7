''' <summary>
''' The pages' error box: Show makes it visible (Panel1), AddError adds a line to labelError, a flagged one
''' showing the alert image too, and SetErrorMessage shows an exception's message.
''' </summary>
Partial Class ErrMsg

    Public Sub Show()
        Me.Panel1.Visible = True
    End Sub

    Public Sub AddError(ByVal message As String)
        If intErrorCount > 0 Then
            Me.labelError.Text &= "<br />"
        End If
        Me.labelError.Text &= message
        intErrorCount += 1
    End Sub

    Public Sub AddError(ByVal message As String, ByVal showAlert As Boolean)
        blnShowAlert = blnShowAlert Or showAlert
        Me.imageAlert.Visible = blnShowAlert
        AddError(message)
    End Sub

    Public Sub SetErrorMessage(ByVal ex As Exception)
        Show()
        AddError(ex.Message, True)
    End Sub

End Class
