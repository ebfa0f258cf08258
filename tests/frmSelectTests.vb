Public Class frmSelectTests
	<Fact()> Public Sub MainFormComesUpWithItsResources()
		Dim Form As GalsaNix.frmSelect = GalsaNix.My.Forms.frmSelect

		Form.Show()
		Assert.Equal("GalsaNix", Form.Text)
		Assert.Equal(New System.Drawing.Size(419, 73), Form.PictureBox1.Image.Size)
		Assert.NotNull(Form.PictureBox1.InitialImage)
		Assert.Equal(32, Form.Icon.Width)
		Form.Hide()
	End Sub
End Class
