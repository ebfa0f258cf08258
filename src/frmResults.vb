Option Strict Off
Option Explicit On
''' <summary>
''' Shows the report that cmdOK_Click in frmSelect writes into txtResults.
''' </summary>
Friend Class frmResults
	Inherits System.Windows.Forms.Form

	Private Sub frmResults_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		'frmSelect is hidden by now, so quit the program as Cancel does
		End
	End Sub
End Class
