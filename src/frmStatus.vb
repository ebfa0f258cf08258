Option Strict Off
Option Explicit On
''' <summary>
''' Shows the progress of the scan; cmdOK_Click in frmSelect fills its labels.
''' </summary>
Friend Class frmStatus
	Inherits System.Windows.Forms.Form
End Class
