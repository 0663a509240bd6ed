' Lets the user browse for a picture and shows it in the separate picture form. The drive list
' feeds the directory list, the directory list feeds the file list, and the filter combo sets the
' file list's pattern. Picking a file writes its full path into Text1 and loads it into frmPict's
' picture box. Both forms are reached through a shared default instance that is created on first
' use. Each menu's Popup handler forwards to its Click handler.
Option Strict Off
Option Explicit On
Partial Friend Class frmMain

	'**************************************************************************
	' フォームをサポートするために必要なメソッド。
	' このメソッドの内容をコード エディタで変更しないでください。
	'**************************************************************************
	Public Sub New()
		MyBase.New()
		' The first instance becomes the default one in two cases: when the DefInstance getter is
		' building it (the flag is set), or when this class declares the program's entry point.
		' The empty Catch ignores any failure in that reflection check, so the form is still
		' built.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
			End If
		End If
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmMain
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmMain
		Get
			' Makes a new form when there is none or the old one was closed and disposed. The flag
			' is raised around New so the constructor stores the instance itself. It is lowered
			' afterwards so later direct New calls do not replace the default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMain
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMain)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Centres the form vertically on the primary screen by converting to twips and back. For
		' example, a screen 768 pixels high and a form 300 high give a Top of about 384 - 150 =
		' 234.
		frmMain.DefInstance.Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2 - Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(Me.Height) / 2)
		' Puts this form's right edge against frmPict's left edge, as Left = frmPict.Left - Width.
		' Reading frmPict.DefInstance here creates that form if it does not exist yet.
		frmMain.DefInstance.Left = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(frmPict.DefInstance.Left) - Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(frmMain.DefInstance.Width))
		' The first entry joins every picture extension with semicolons so the file list shows all
		' of them at once. The last entry shows every file.
		Combo1.Items.Add("*.bmp;*.gif;*.jpg;*.jpeg;*.dib;*.ico;*.cur;*.wmf;*.emf")
		Combo1.Items.Add("*.bmp")
		Combo1.Items.Add("*.gif")
		Combo1.Items.Add("*.jpg;*.jpeg")
		Combo1.Items.Add("*.dib")
		Combo1.Items.Add("*.ico")
		Combo1.Items.Add("*.cur")
		Combo1.Items.Add("*.wmf")
		Combo1.Items.Add("*.emf")
		Combo1.Items.Add("*.*")
	End Sub

	Private Sub Combo1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.TextChanged
		' Text that is typed into the combo is applied as well, so any pattern can be entered by
		' hand, not only the listed ones.
		File1.Pattern = Combo1.Text
	End Sub

	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		File1.Pattern = Combo1.Text
	End Sub

	Private Sub Dir1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.Change
		' Finishes the chain drive to directory to file list, so changing the drive also refreshes
		' the files shown.
		File1.Path = Dir1.Path
	End Sub

	Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
		' A drive that cannot be read, such as an empty disc drive, gives a message and leaves the
		' lists where they were.
		On Error GoTo driveerr
		Dir1.Path = Drive1.Drive
		Exit Sub
driveerr:	MsgBox(Err.Description)
	End Sub

	Private Sub File1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles File1.SelectedIndexChanged
		' A root such as "/" or "C:\" already ends in the path separator, so adding another would
		' double it.
		If Microsoft.VisualBasic.Right(File1.Path, 1) = System.IO.Path.DirectorySeparatorChar Then
			Text1.Text = File1.Path & File1.FileName
		Else
			Text1.Text = File1.Path & System.IO.Path.DirectorySeparatorChar & File1.FileName
		End If
        ' The old image is kept until the new one is in place, so the picture box never holds a
        ' disposed image. If FromFile fails, the old image stays shown and undisposed, and the
        ' title stays "Loading...".
        frmPict.DefInstance.Text = "Loading..."
        On Error GoTo picterr
        Dim shown As System.Drawing.Image = frmPict.DefInstance.ImagePicture.Image
        frmPict.DefInstance.ImagePicture.Image = System.Drawing.Image.FromFile(Text1.Text)
        If Not shown Is Nothing Then shown.Dispose()
        frmPict.DefInstance.Text = File1.FileName
        Exit Sub
' Only error 7 (OutOfMemoryException, what Image.FromFile raises for an empty or broken
' picture) shows a message; any other error ends the handler silently.
picterr:    Select Case Err.Number
            Case 7
                MsgBox("このﾌｧｲﾙには何も記録されていないか、壊れているようです")
        End Select
        Exit Sub

	End Sub

	''' <summary>
	''' Opening the menu runs the same action as clicking it.
	''' </summary>
	Sub mnuAboutShow_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAboutShow.Popup
		mnuAboutShow_Click(eventSender, eventArgs)
	End Sub
	Sub mnuAboutShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAboutShow.Click
		frmVer.DefInstance.Show()
	End Sub

	Sub mnuExit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Popup
		mnuExit_Click(eventSender, eventArgs)
	End Sub
	''' <summary>
	''' End stops the whole program at once, without the forms' closing events.
	''' </summary>
	Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		End
	End Sub

	Sub mnuFull_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFull.Popup
		mnuFull_Click(eventSender, eventArgs)
	End Sub
	Sub mnuFull_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFull.Click
        ' Full screen is a borderless, maximised, topmost picture form. It also makes Button1 on
        ' that form visible.
        frmPict.DefInstance.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frmPict.DefInstance.WindowState = System.Windows.Forms.FormWindowState.Maximized
        frmPict.DefInstance.Button1.Visible = True
        frmPict.DefInstance.TopMost = True
	End Sub

	Sub mnuHelpShow_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpShow.Popup
		mnuHelpShow_Click(eventSender, eventArgs)
	End Sub
	Sub mnuHelpShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpShow.Click
        MsgBox("Penguin Pictcenter のヘルプファイルは HTML 形式で保存されています。" & vbCr & "セットアップしたフォルダにある readme.htm をお読みください。", MsgBoxStyle.Information)
	End Sub

	Sub mnuOption_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		mnuOption_Click(eventSender, eventArgs)
	End Sub
	Sub mnuOption_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

	End Sub

	Sub mnuOptionSet_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		mnuOptionSet_Click(eventSender, eventArgs)
	End Sub
	Sub mnuOptionSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

	End Sub

	Sub mnuRefresh_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefresh.Popup
		mnuRefresh_Click(eventSender, eventArgs)
	End Sub
	Sub mnuRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefresh.Click
		File1.Refresh()
		Dir1.Refresh()
	End Sub


	''' <summary>
	''' Together with the Leave handler, the border is shown only while the box has focus.
	''' </summary>
	Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Enter
		Text1.BorderStyle = BorderStyle.FixedSingle
	End Sub

	''' <summary>
	''' Marks every typed character as handled, so the box is never edited by typing. Its text comes
	''' only from selecting a file.
	''' </summary>
	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		eventArgs.Handled = True
	End Sub

	Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
		Text1.BorderStyle = BorderStyle.None
	End Sub

	''' <summary>
	''' Same focus border and keystroke blocking as Text1, applied to TextXY.
	''' </summary>
	Private Sub TextXY_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextXY.Enter
		TextXY.BorderStyle = BorderStyle.FixedSingle
	End Sub

	Private Sub TextXY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextXY.KeyPress
		eventArgs.Handled = True
	End Sub

	Private Sub TextXY_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextXY.Leave
		TextXY.BorderStyle = BorderStyle.None
	End Sub
End Class
