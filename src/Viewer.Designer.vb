Partial Class Viewer
	'Designer Support Line : Do not remove or alter.
	Private components As System.ComponentModel.IContainer
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	' Required by the Windows Control designer 
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		components = New System.ComponentModel.Container
	End Sub

    Friend WithEvents ContextMenu1 As New System.Windows.Forms.ContextMenu

End Class
