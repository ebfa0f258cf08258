''' <summary>
''' Tests run the main selection form from start to finish. Each test makes a fresh temporary folder
''' and writes files into it. RunOk then sets up the form as browsing would, clicks OK and reads the
''' report from the results form. Answer must be called before RunOk, because a message box would
''' block PerformClick until it is closed. The tests share the default form instances from My.Forms,
''' so the form is hidden again after each run.
''' </summary>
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

	''' <summary>
	''' The two zip-like files differ only in an "xml" marker after the four-byte prefix, and the
	''' expected outputs tell them apart as msox and zip.
	''' </summary>
	<Fact()> Public Sub OkRecoversEachKnownChkFileAndReportsEveryFile()
		Dim Folder As String = NewFolder()
		Dim Files As New Dictionary(Of String, Byte())
		Files("FILE0001.CHK") = {&HFF, &HD8, &HFF, &HE0, &H0, &H10, &H4A, &H46, &H49, &H46}
		Files("FILE0002.CHK") = Header("RIFF" & Chr(0) & Chr(0) & Chr(0) & Chr(0) & "WAVEfmt ")
		Files("FILE0003.CHK") = {}
		Files("FILE0004.CHK") = Header("PK" & Chr(3) & Chr(4) & New String("-"c, 42) & "xml")
		Files("FILE0005.chk") = Header("plain text")
		Files("FILE0006.CHK") = Header("PK" & Chr(3) & Chr(4) & New String("-"c, 50))
		Files("notes.txt") = Header("%PDF-1.4")
		For Each Name As String In Files.Keys
			File.WriteAllBytes(Path.Combine(Folder, Name), Files(Name))
		Next

		Dim Report As String = RunOk(Folder)

		Dim Results As String = Path.Combine(Folder, "GalsaNix Results")
		Dim Recovered() As String = {"FILE0001.jpg", "FILE0002.wav", "FILE0004.msox", "FILE0006.zip"}
		' The recovered names are sorted before comparing, since Directory.GetFiles gives no set
		' order, and each copy must match its source bytes exactly.
		Assert.Equal(Recovered, Directory.GetFiles(Results).Select(Function(F) Path.GetFileName(F)).OrderBy(Function(F) F).ToArray())
		For Each Name As String In Recovered
			Assert.Equal(Files(Path.GetFileNameWithoutExtension(Name) & ".CHK"), File.ReadAllBytes(Path.Combine(Results, Name)))
		Next
		' Every file is listed, in the name order the file list sorts them, but only recognised
		' types get an output path; the totals read 7 checked and 4 recovered.
		Assert.Equal("Scanned Directory: " & Folder & vbNewLine &
			"-----------------------------------" & vbNewLine &
			"Results:" & vbNewLine &
			"-----------------------------------" & vbNewLine &
			"File processed ""FILE0001.CHK"" - File type jpg - Output to \GalsaNix Results\FILE0001.jpg" & vbNewLine &
			"File processed ""FILE0002.CHK"" - File type wav - Output to \GalsaNix Results\FILE0002.wav" & vbNewLine &
			"File processed ""FILE0003.CHK"" - File type Unknown!" & vbNewLine &
			"File processed ""FILE0004.CHK"" - File type msox - Output to \GalsaNix Results\FILE0004.msox" & vbNewLine &
			"File processed ""FILE0005.chk"" - File type Unknown!" & vbNewLine &
			"File processed ""FILE0006.CHK"" - File type zip - Output to \GalsaNix Results\FILE0006.zip" & vbNewLine &
			"File processed ""notes.txt"" - File type Unknown!" & vbNewLine &
			"-----------------------------------" & vbNewLine &
			"Total number of files checked =  7" & vbNewLine &
			"Total number of files recovered =  4" & vbNewLine &
			"www.chkrecovery.example", Report)
	End Sub

	<Fact()> Public Sub OkAnsweredYesEmptiesTheOldResultsFolder()
		Dim Folder As String = NewFolder()
		Dim Results As String = Path.Combine(Folder, "GalsaNix Results")
		File.WriteAllBytes(Path.Combine(Folder, "FILE0001.CHK"), Header("GIF89a"))
		Directory.CreateDirectory(Results)
		File.WriteAllText(Path.Combine(Results, "old.txt"), "old")

		' Answering Yes to the prompt about the existing results folder clears it, so old.txt is
		' gone and only the new gif remains.
		Answer(DialogResult.Yes)
		RunOk(Folder)

		Assert.Equal({Path.Combine(Results, "FILE0001.gif")}, Directory.GetFiles(Results))
	End Sub

	<Fact()> Public Sub OkWithNoChkFileMakesNoResultsFolder()
		Dim Folder As String = NewFolder()
		File.WriteAllBytes(Path.Combine(Folder, "notes.txt"), Header("%PDF-1.4"))

		' The test expects a message box even when no CHK file is found, and OK dismisses it.
		Answer(DialogResult.OK)
		RunOk(Folder)

		Assert.False(Directory.Exists(Path.Combine(Folder, "GalsaNix Results")))
	End Sub

	''' <summary>
	''' Chooses the folder as btnBrowse does, presses OK and returns the report.
	''' </summary>
	Private Function RunOk(ByVal Folder As String) As String
		Dim Form As GalsaNix.frmSelect = GalsaNix.My.Forms.frmSelect

		Form.Show()
		Form.txtSourceFolder.Text = Folder
		' Setting Path fills the file list that OK goes through, so the text box alone is not
		' enough.
		Form.filSelect.Path = Folder
		Form.cmdOk.PerformClick()
		Form.Hide()
		Return GalsaNix.My.Forms.frmResults.txtResults.Text
	End Function

	''' <summary>
	''' Answers the next message box with Result.
	''' </summary>
	Private Sub Answer(ByVal Result As DialogResult)
		Dim Timer As New Timer With {.Interval = 100}
		AddHandler Timer.Tick, Sub()
								   ' The Windows Forms timer ticks on the UI thread during the
								   ' box's modal loop, so it can find the open modal form and
								   ' close it.
								   Dim Box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(F) F.Modal)
								   If Box IsNot Nothing Then
									   Timer.Stop()
									   Box.DialogResult = Result
								   End If
							   End Sub
		Timer.Start()
	End Sub

	Private Function Header(ByVal Text As String) As Byte()
		' Code page 1252 turns each character into one byte, so Chr(0) to Chr(4) become exactly
		' those bytes.
		Return System.Text.Encoding.GetEncoding(1252).GetBytes(Text)
	End Function

	Private Function NewFolder() As String
		Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
		Directory.CreateDirectory(Folder)
		Return Folder
	End Function
End Class
