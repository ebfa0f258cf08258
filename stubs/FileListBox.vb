'Stand-in for the VB6 compatibility library's FileListBox (Microsoft.VisualBasic.Compatibility.VB6),
'which is not to be had here: a ListBox that lists the files of a folder.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
	Public Class FileListBox
		Inherits System.Windows.Forms.ListBox

		Public Property Pattern() As String = "*.*"

		''' <summary>
		''' Fills the list with the bare names of the folder's files that match Pattern, in name order.
		''' An empty path leaves the list empty.
		''' </summary>
		Public WriteOnly Property Path() As String
			Set(ByVal Value As String)
				Dim Names As New List(Of String)

				Items.Clear()
				If Value <> "" Then
					For Each FileName As String In System.IO.Directory.GetFiles(Value, Pattern)
						Names.Add(System.IO.Path.GetFileName(FileName))
					Next
					Names.Sort()
					Items.AddRange(Names.ToArray())
				End If
			End Set
		End Property
	End Class
End Namespace
