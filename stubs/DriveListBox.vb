' Stand-in for the VB6 compatibility library's DriveListBox: the machine's drives (mount points),
' the one that holds the current folder selected.
Public Class DriveListBox
	Inherits ComboBox

	Public Sub New()
		DropDownStyle = ComboBoxStyle.DropDownList
		Dim current As String = IO.Directory.GetCurrentDirectory() & IO.Path.DirectorySeparatorChar
		For Each mount As IO.DriveInfo In IO.DriveInfo.GetDrives()
			Dim root As String = mount.RootDirectory.FullName
			Items.Add(root)
			If current.StartsWith(root.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar) AndAlso (SelectedIndex < 0 OrElse root.Length > Drive.Length) Then
				SelectedIndex = Items.Count - 1
			End If
		Next
	End Sub

	' The selected drive's root folder.
	Public ReadOnly Property Drive() As String
		Get
			Return CStr(SelectedItem)
		End Get
	End Property
End Class
