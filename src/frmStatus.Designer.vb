<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatus
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents lblStatus As System.Windows.Forms.Label
	Public WithEvents lblFileName As System.Windows.Forms.Label
	Public WithEvents lblFileType As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblStatus = New System.Windows.Forms.Label
		Me.lblFileName = New System.Windows.Forms.Label
		Me.lblFileType = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'lblStatus
		'
		Me.lblStatus.Location = New System.Drawing.Point(24, 16)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(272, 20)
		Me.lblStatus.TabIndex = 0
		'
		'lblFileName
		'
		Me.lblFileName.Location = New System.Drawing.Point(24, 44)
		Me.lblFileName.Name = "lblFileName"
		Me.lblFileName.Size = New System.Drawing.Size(272, 20)
		Me.lblFileName.TabIndex = 1
		'
		'lblFileType
		'
		Me.lblFileType.Location = New System.Drawing.Point(24, 72)
		Me.lblFileType.Name = "lblFileType"
		Me.lblFileType.Size = New System.Drawing.Size(272, 20)
		Me.lblFileType.TabIndex = 2
		'
		'frmStatus
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(320, 108)
		Me.Controls.Add(Me.lblFileType)
		Me.Controls.Add(Me.lblFileName)
		Me.Controls.Add(Me.lblStatus)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmStatus"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Status"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
