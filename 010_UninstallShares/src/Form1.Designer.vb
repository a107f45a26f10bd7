Partial Class Form1

	Private components As System.ComponentModel.IContainer

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'This method is required for Windows Form Designer support.
	'Do not change the method contents inside the source code editor. The Forms designer might
	'not be able to load this method if it was changed manually.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(292, 266)
		Me.Name = "Form1"
		Me.Text = "Form1"

	End Sub

End Class
