Namespace My
	Partial Friend Class MyApplication
		Protected Overrides Sub OnCreateMainForm()
			Me.MainForm = Global.GalsaNix.frmSelect
		End Sub
	End Class
End Namespace
