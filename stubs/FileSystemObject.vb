'Stand-in for the Windows Scripting Runtime's FileSystemObject (ProgId Scripting.FileSystemObject),
'which has no COM server here: CreateObject("Scripting.FileSystemObject") makes this class.
'Only the members that the program calls, doing the work with System.IO.
Namespace Global.Scripting
	Public Class FileSystemObject
		Public Function FolderExists(ByVal FolderSpec As String) As Boolean
			Return System.IO.Directory.Exists(FolderSpec)
		End Function

		''' <summary>
		''' Removes the folder with all that it holds.
		''' </summary>
		Public Sub DeleteFolder(ByVal FolderSpec As String)
			System.IO.Directory.Delete(FolderSpec, True)
		End Sub

		Public Function GetFile(ByVal FilePath As String) As File
			Return New File(FilePath)
		End Function

		''' <summary>
		''' Opens the file for reading (IOMode 1, the only mode the program uses).
		''' </summary>
		Public Function OpenTextFile(ByVal FileName As String, ByVal IOMode As Short) As TextStream
			Return New TextStream(FileName)
		End Function
	End Class

	Public Class File
		''' <summary>
		''' The file's length in bytes.
		''' </summary>
		Public ReadOnly Size As Long

		Friend Sub New(ByVal FilePath As String)
			Size = New System.IO.FileInfo(FilePath).Length
		End Sub
	End Class

	Public Class TextStream
		Private ReadOnly Reader As System.IO.BinaryReader

		Friend Sub New(ByVal FileName As String)
			Reader = New System.IO.BinaryReader(System.IO.File.OpenRead(FileName))
		End Sub

		''' <summary>
		''' Returns the next Characters characters, fewer at the end of the file. Each byte is one
		''' character in code page 1252, as the Windows Scripting Runtime reads a text file there.
		''' </summary>
		Public Function Read(ByVal Characters As Integer) As String
			Return System.Text.Encoding.GetEncoding(1252).GetString(Reader.ReadBytes(Characters))
		End Function

		Public Sub Close()
			Reader.Close()
		End Sub
	End Class
End Namespace
