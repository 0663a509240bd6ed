' Stand-in for the VB6 compatibility library's DirListBox: the folders from the root down to Path,
' then Path's subfolders; a double-click opens one.
Public Class DirListBox
	Inherits ListBox

	Public Event Change As EventHandler
	Private m_Path As String = IO.Directory.GetCurrentDirectory()
	Private ReadOnly m_Folders As New List(Of String)

	Public Sub New()
		ReadFolder(m_Path)
	End Sub

	Public Property Path() As String
		Get
			Return m_Path
		End Get
		Set(ByVal Value As String)
			ReadFolder(IO.Path.GetFullPath(Value))
			RaiseEvent Change(Me, EventArgs.Empty)
		End Set
	End Property

	Public Shadows Sub Refresh()
		ReadFolder(m_Path)
		MyBase.Refresh()
	End Sub

	' A folder that cannot be read gives a message, and the list stays where it was.
	Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
		Try
			If SelectedIndex >= 0 Then Path = m_Folders(SelectedIndex)
		Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
			MessageBox.Show(ex.Message)
		End Try
		MyBase.OnDoubleClick(e)
	End Sub

	' A folder that cannot be read throws before Path or the list changes.
	Private Sub ReadFolder(ByVal fullPath As String)
		Dim subfolders As String() = IO.Directory.GetDirectories(fullPath)
		m_Path = fullPath
		m_Folders.Clear()
		Dim folder As New IO.DirectoryInfo(m_Path)
		Do While folder IsNot Nothing
			m_Folders.Insert(0, folder.FullName)
			folder = folder.Parent
		Loop
		Dim depth As Integer = m_Folders.Count
		Array.Sort(subfolders, StringComparer.OrdinalIgnoreCase)
		m_Folders.AddRange(subfolders)
		Items.Clear()
		For i As Integer = 0 To m_Folders.Count - 1
			Items.Add(New String(" "c, 2 * Math.Min(i, depth)) & If(i = 0, m_Folders(i), IO.Path.GetFileName(m_Folders(i))))
		Next
		SelectedIndex = depth - 1
	End Sub
End Class
