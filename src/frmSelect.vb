Option Strict Off
Option Explicit On
Friend Class frmSelect
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' End stops the whole application at once, without closing the other forms.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'Quit the program
        End
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        'cmdOK - Runs the main loop of the program
		
		Dim i, j As Short
		' Late-bound COM object, which relies on Option Strict Off.
		Dim FSO As Object
		Dim FN, Header, HexByte, FoundType, SourceFolderPath, FileResults, DestinFolderPath As String
		' Short, so the file count must stay below 32768.
		Dim intTotNoOfFiles As Short
		Dim intRecoveredFiles As Integer
		Dim ChkStatus, FolderReturn As Boolean
		Dim varTextStream As Object
		
		FileResults = ""
		FoundType = ""
		
		Dim strFileOutput As String = Nothing
		
		'Initialise the File System Object
        FSO = CreateObject("Scripting.FileSystemObject")
		
		If FSO Is Nothing Then
            MsgBox("This program requires the ""Windows Scripting Host"". Please download and install Windows Scripting from msdn.microsoft.com/scripting")
        Else
            'Check weather the user has chosen a valid folder for source of files
            If txtSourceFolder.Text = "" Then
                MsgBox("Please select a folder to run GalsaNix", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Else


                'How many files are present in folder
                intTotNoOfFiles = filSelect.Items.Count

                'To be used for total number of files recovered
                intRecoveredFiles = 0

                'Sets source path of folder for use later in the code
                SourceFolderPath = txtSourceFolder.Text

                'Scans the files for chk signature and exits if none found
                ChkStatus = False
                For i = 0 To intTotNoOfFiles - 1
                    'Bypasses all other file checks if the condition is true( can be recoding in future. )
                    If CheckSourceFile(filSelect.Items(i)) = True Then
                        ChkStatus = True
                        ' Setting i to the last index ends the loop on the next pass, so ChkStatus
                        ' stays True once any name matches. It is only left False when no name in
                        ' the list matches.
                        i = intTotNoOfFiles - 1
                    Else
                        ChkStatus = False
                    End If
                Next i

                If ChkStatus = False Then
                    MsgBox("No CHK files are present in the selected location.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)

                    'Exits the procedure as no files are suitable for processing.
                    Exit Sub
                End If

                'Creates sub directory for results of file investigation
                DestinFolderPath = SourceFolderPath & "\GalsaNix Results"

                FolderReturn = DirectoryExists(DestinFolderPath)
                If FolderReturn = False Then
                    ' The results folder sits inside the scanned folder. filSelect was filled
                    ' before this point, so the new folder does not appear in the list being
                    ' processed.
                    MkDir(DestinFolderPath)
                Else
                    Dim OverwriteAnswer As Short
                    OverwriteAnswer = MsgBox("Result directory already exists. Overwrite?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo)
                    ' On Yes, the existing results folder and everything in it are deleted before
                    ' it is recreated.
                    If OverwriteAnswer = MsgBoxResult.Yes Then
                        FSO.DeleteFolder(DestinFolderPath)
                        MkDir(DestinFolderPath)
                    Else
                        Exit Sub
                    End If
                End If

                'Hide the folder selection box, display the status and output results.
                Me.Hide()
                frmStatus.Show()

                frmResults.txtResults.Text = "Scanned Directory: " & SourceFolderPath & vbNewLine
                frmResults.txtResults.Text = frmResults.txtResults.Text & "-----------------------------------" & vbNewLine
                frmResults.txtResults.Text = frmResults.txtResults.Text & "Results:" & vbNewLine
                frmResults.txtResults.Text = frmResults.txtResults.Text & "-----------------------------------" & vbNewLine

                For i = 0 To intTotNoOfFiles - 1
                    'A file that is not scanned is reported as unknown.
                    FoundType = "Unknown!"

                    'Update GUI to display status 
                    frmStatus.lblStatus.Text = "Processing file " & i + 1 & " of " & intTotNoOfFiles
                    ' filSelect.Items holds bare names from the browsed folder, so the folder path
                    ' must be joined on.
                    FN = SourceFolderPath & "\" & filSelect.Items(i)

                    'Updates file name in display box of GUI
                    frmStatus.lblFileName.Text = filSelect.Items(i)

                    'Simulate loading time if not files would show too quickly to show the user whats happening.
                    Dim intTurns As Integer
                    ' DoEvents keeps the status form repainting during the pause.
                    For intTurns = 0 To 500000
                        Application.DoEvents()
                    Next intTurns

                    ' Zero-byte files are not opened or scanned.
                    If FSO.GetFile(FN).Size > 0 Then 'Checks file is not zero bytes.
                        ' Mode 1 opens the file for reading. read(90) returns fewer than 90
                        ' characters for a shorter file.
                        varTextStream = FSO.OpenTextFile(FN, 1S)

                        'Checks weather file is suitable for processing.
                        ChkStatus = CheckSourceFile(filSelect.Items(i))

                        'If files is of suitable name then it passes file to column, column number 90 is greater than all messages found at the moment, however future versions may need to increase this to stop a position error with strings being too long.
                        If ChkStatus = True Then

                            'Column 90 should be long enough for signature scanning.
                            Header = varTextStream.read(90) 'Temporarily read file to see if forensic signature can be found at start of file.

                            'Below function checks the Hex format of each byte and converts to hex
                            For j = 1 To Len(Header)
                                'Below function converts each character in string to ASCI code and then turns ASCII value into Hex code.
                                HexByte = Hex(Asc(Mid(Header, j, 1)))
                                ' Hex drops the leading zero, so byte 0A gives "A". Padding keeps
                                ' two digits per byte, which the fixed positions in TestChkFile
                                ' rely on.
                                If Len(HexByte) = 1 Then
                                    'Adds the 0 required for formatting
                                    HexByte = "0" & HexByte
                                End If

                                FileResults = FileResults & HexByte  'Adds string variables together.
                            Next j

                            'Determine the file type based on the chk file scan.
                            FoundType = TestChkFile(FileResults)

                            ' "Unknown!" must stay identical to the value TestChkFile returns when
                            ' nothing matches.
                            If FoundType <> "Unknown!" Then
                                'Determines total number of files recovered if any.
                                intRecoveredFiles = intRecoveredFiles + 1
                            End If

                            'Extracts just the filename minus the file extension.
                            strFileOutput = GetJustFileName(filSelect.Items(i))

                            'Checks weather the file is to be recovered and if it needs to be copied out.
                            If FoundType <> "Unknown!" Then
                                'Assembles destination file path
                                FileResults = DestinFolderPath & "\" & strFileOutput & "." & FoundType 'Assembles both file path and determined file type.
                                'Copy files into new directory.
                                FileCopy(FN, FileResults)
                            End If
                        End If
                        varTextStream.Close()
                    End If
                    frmStatus.lblFileType.Text = FoundType

                    'Update the frmResults GUI box with information about file
                    If FoundType <> "Unknown!" Then
                        frmResults.txtResults.Text = frmResults.txtResults.Text & "File processed """ & filSelect.Items(i) & """ - File type " & FoundType & " - Output to \GalsaNix Results\" & strFileOutput & "." & FoundType & vbNewLine
                    Else
                        frmResults.txtResults.Text = frmResults.txtResults.Text & "File processed """ & filSelect.Items(i) & """ - File type " & FoundType & vbNewLine
                    End If

                    'Pause for a small time to simulate loading file
                    For intTurns = 0 To 200000
                        Application.DoEvents()
                    Next intTurns

                    ' FileResults collects hex digits and is then reused for the destination path,
                    ' so it must be emptied before the next file's bytes are appended.
                    FileResults = ""
                    varTextStream = Nothing
                    frmStatus.lblFileName.Text = ""
                    frmStatus.lblFileType.Text = ""
                Next i

                ' Releases the COM reference once all files are done.
                FSO = Nothing
                frmStatus.Close()

                'Display final results
                frmResults.txtResults.Text = frmResults.txtResults.Text & "-----------------------------------" & vbNewLine
                frmResults.txtResults.Text = frmResults.txtResults.Text & "Total number of files checked = " & Str(intTotNoOfFiles) & vbNewLine
                frmResults.txtResults.Text = frmResults.txtResults.Text & "Total number of files recovered = " & Str(intRecoveredFiles) & vbNewLine
                frmResults.txtResults.Text = frmResults.txtResults.Text & "www.chkrecovery.example"

                'Show results of process.
                frmResults.Show()
                Me.Hide()
            End If
        End If
    End Sub
	
	''' <summary>
	''' Returns the text before the first dot, for example FILE0001.CHK gives FILE0001. A name with
	''' no dot is returned whole.
	''' </summary>
	Private Function GetJustFileName(ByRef strFileName As String) As String
        'Takes file name and returns it without file extension
        Dim i As Short
		Dim strTemp As String
		
		strTemp = ""
		For i = 1 To Len(strFileName)
			
			If Mid(strFileName, i, 1) <> "." Then
				strTemp = strTemp & Mid(strFileName, i, 1)
			Else
				' Moving i to the end stops the loop at the first dot.
				i = Len(strFileName)
			End If
		Next i
		GetJustFileName = strTemp
	End Function
	
	
	''' <summary>
	''' Every character after each dot is appended to strFinal, which is never reset, so only a name
	''' with a single dot can match. For example, FILE0001.CHK builds "CHK" and returns True, and
	''' the empty Mid results past the end leave it unchanged. A name with no dot returns False.
	''' </summary>
	Private Function CheckSourceFile(ByRef strFileName As String) As Boolean
		'Checks file extension and exits if not in valid format.
		
		Dim i, j As Short
		Dim strSearch, strFinal As String
		
		strFinal = ""
		For i = 1 To Len(strFileName)
			If Mid(strFileName, i, 1) = "." Then
				For j = 1 To 5
					strSearch = Mid(strFileName, i + j, 1)
					If strSearch <> "" Then
						strFinal = strFinal & strSearch
					End If
					If LCase(strFinal) = "chk" Then
						CheckSourceFile = True
					Else
						CheckSourceFile = False
					End If
				Next j
			End If
		Next i
	End Function
	
	
	''' <summary>
	''' The tests run in order and each match overwrites strOutput, so the last matching test wins.
	''' Lengths and positions count hex digits, two per byte, so Left(strHeader, 6) covers the first
	''' 3 bytes.
	''' </summary>
	Private Function TestChkFile(ByRef strHeader As String) As String
        'Tests a files hexadecimal, to determine weather if forensic header is present
		'Returns file extension if found, if no extension found returns "Unknown!"
		
		Dim strOutput As String
		
		strOutput = ""
		
		If Microsoft.VisualBasic.Left(strHeader, 6) = "FFD8FF" Then
			strOutput = "jpg"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 4) = "424D" Then 'Checks for a match
			strOutput = "bmp"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 8) = "FFD8FFE0" Then
			strOutput = "jpg"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 4) = "4D5A" Then
			strOutput = "exe"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 32) = "89504E470D0A1A0A0000000D49484452" Then
			strOutput = "png"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 4) = "4143" Then
			strOutput = "dwg"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 12) = "458600000600" Then
			strOutput = "qbb"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 6) = "494433" Then
			strOutput = "mp3"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 14) = "526172211A0700" Then
			strOutput = "rar"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 6) = "000000" Then
			strOutput = "mp4"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 32) = "3026B2758E66CF11A6D900AA0062CE6C" Then
			strOutput = "wma"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 6) = "000001" Then
			strOutput = "mpg"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 14) = "255044462D312E" Then
			strOutput = "pdf"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 8) = "47494638" Then
			strOutput = "gif"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 22) = "4D54686400000006000100" Then
			strOutput = "mid"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 10) = "3C3F786D6C" Then
			strOutput = "xml"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 8) = "49492A00" Then
			strOutput = "tif"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 16) = "D0CF11E0A1B11AE1" Then
			strOutput = "mso"
		End If
		
		' Hex position 17 is byte offset 8, so this compares bytes 8 to 15.
		If Mid(strHeader, 17, 16) = "415649204C495354" Then
			strOutput = "avi"
		End If
		
		If Mid(strHeader, 17, 16) = "57415645666D7420" Then
			strOutput = "wav"
		End If
		
		If Microsoft.VisualBasic.Left(strHeader, 8) = "504B0304" Then
			' Hex position 93 is byte offset 46, so this compares 3 bytes there. A header shorter
			' than 49 bytes always gives "zip".
			If Mid(strHeader, 93, 6) = "786D6C" Then
				strOutput = "msox"
			Else
				strOutput = "zip"
			End If
		End If
		
		' An empty header matches no test and also ends up here.
		If strOutput = "" Then
			strOutput = "Unknown!"
		End If
		
		TestChkFile = strOutput
	End Function
	
	''' <summary>
	''' Creates its own FileSystemObject, so it can be called without the one in cmdOK_Click.
	''' </summary>
	Public Function DirectoryExists(ByRef FolderPath As String) As Boolean
        'Used to determine if directory already exists.
        Dim FSO As Object
		
		FSO = CreateObject("Scripting.FileSystemObject")
		'Check if directory already exists in FSO
		DirectoryExists = FSO.FolderExists(FolderPath)
	End Function
	
	Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
		
		'Display browse dialog box so user can select the appropriate display folder.
		FolderBrowserDialog1.Description = "Select the directory where your CHK files are located."
        FolderBrowserDialog1.ShowDialog()
        ' Cancelling the dialog leaves SelectedPath unchanged, so an empty path is caught by the
        ' check in cmdOK_Click.
        txtSourceFolder.Text = FolderBrowserDialog1.SelectedPath
		' Setting Path refills filSelect with that folder's files, and cmdOK_Click reads its items
		' by index.
		filSelect.Path = txtSourceFolder.Text
	End Sub
	
    Private Sub frmSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
