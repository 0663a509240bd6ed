' Stand-in for the VB6 compatibility library's FileListBox: the files of one folder whose names
' match the pattern, sorted.
Public Class FileListBox
	Inherits ListBox

	Private m_Path As String = IO.Directory.GetCurrentDirectory()
	Private m_Pattern As String = "*.*"
	Private m_Hidden As Boolean
	Private m_System As Boolean

	Public Sub New()
		ReadFolder()
	End Sub

	Public Property Path() As String
		Get
			Return m_Path
		End Get
		Set(ByVal Value As String)
			' Setting Path or Pattern here raises no PathChange or PatternChange event, unlike the
			' VB6 compatibility FileListBox, which raises them.
			m_Path = IO.Path.GetFullPath(Value)
			ReadFolder()
		End Set
	End Property

	' Wildcards separated by ";", matched without regard to case.
	Public Property Pattern() As String
		Get
			Return m_Pattern
		End Get
		Set(ByVal Value As String)
			m_Pattern = Value
			ReadFolder()
		End Set
	End Property

	Public Property Hidden() As Boolean
		Get
			Return m_Hidden
		End Get
		Set(ByVal Value As Boolean)
			m_Hidden = Value
			ReadFolder()
		End Set
	End Property

	Public Property System() As Boolean
		Get
			Return m_System
		End Get
		Set(ByVal Value As Boolean)
			m_System = Value
			ReadFolder()
		End Set
	End Property

	Public ReadOnly Property FileName() As String
		Get
			Return CStr(SelectedItem)
		End Get
	End Property

	Public Shadows Sub Refresh()
		ReadFolder()
		MyBase.Refresh()
	End Sub

	Private Sub ReadFolder()
		Dim names As New List(Of String)
		For Each file As String In IO.Directory.GetFiles(m_Path)
			Dim attributes As IO.FileAttributes = IO.File.GetAttributes(file)
			Dim name As String = IO.Path.GetFileName(file)
			If (m_Hidden OrElse (attributes And IO.FileAttributes.Hidden) = 0) AndAlso (m_System OrElse (attributes And IO.FileAttributes.System) = 0) AndAlso Matches(name) Then
				names.Add(name)
			End If
		Next
		names.Sort(StringComparer.OrdinalIgnoreCase)
		Items.Clear()
		Items.AddRange(names.ToArray())
	End Sub

	Private Function Matches(ByVal name As String) As Boolean
		For Each wildcard As String In m_Pattern.Split(";"c)
			If Regex.IsMatch(name, "^" & Regex.Escape(wildcard).Replace("\*", ".*").Replace("\?", ".") & "$", RegexOptions.IgnoreCase) Then Return True
		Next
		Return False
	End Function
End Class
