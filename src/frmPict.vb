' Shows a picture window that centers itself on the primary screen when it loads, keeps
' ImagePicture filling its client area, and writes the client size as "W x H" into frmMain's
' TextXY. Clicking the picture steps frmMain's File1 selection forward, wrapping at the end.
' Closing this form closes frmMain and then ends the whole process. A shared default instance,
' rebuilt on demand, lets other forms reach this one.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Friend Class frmPict
#Region "Windows フォーム デザイナによって生成されたコード "
	Public Sub New()
		MyBase.New()
		' The first instance becomes the default when DefInstance is building it, or when this is
		' the entry point's class; a reflection failure is swallowed.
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
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	<STAThread()> Shared Sub Main()
		Application.Run(New frmPict)
	End Sub
#End Region 
#Region "Windows フォーム デザイナで動的生成された Upgrade サポートによるコード "
	Private Shared m_vb6FormDefInstance As frmPict
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmPict
		Get
			' A disposed default is replaced; the flag makes the constructor register the new
			' object.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPict
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	Private Sub frmPict_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        'フォームを中央に配置
        DefInstance.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height)) / 2 - (VB6.PixelsToTwipsY(Me.Height)) / 2)
        DefInstance.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width)) / 2 - (VB6.PixelsToTwipsX(Me.Width)) / 2)

        frmMain.DefInstance.TextXY.Text = Me.ClientRectangle.Width & " x " & Me.ClientRectangle.Height
        ' Load also reveals frmMain, so it opens after this form.
        frmMain.DefInstance.Show()
    End Sub
    Private Sub frmPict_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize
        ' Fires on every size change, keeping the picture and TextXY in step.
        ImagePicture.Width = Me.ClientRectangle.Width
        ImagePicture.Height = Me.ClientRectangle.Height
        frmMain.DefInstance.TextXY.Text = Me.ClientRectangle.Width & " x " & Me.ClientRectangle.Height
    End Sub
    Private Sub frmPict_Closed(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Closed
        frmMain.DefInstance.Close()
        Me.Close()
        End
    End Sub
    Private Sub ImagePicture_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ImagePicture.DoubleClick

    End Sub
    Private Sub ImagePicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImagePicture.Click
        ' From the last item this wraps to the first; with nothing selected (-1), the next index
        ' is 0. An empty list has no next item.
        If frmMain.DefInstance.File1.Items.Count = 0 Then Exit Sub
        If frmMain.DefInstance.File1.SelectedIndex = (frmMain.DefInstance.File1.Items.Count - 1) Then
            frmMain.DefInstance.File1.SelectedIndex = 0
        Else
            frmMain.DefInstance.File1.SelectedIndex = frmMain.DefInstance.File1.SelectedIndex + 1
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Puts the window back to normal, sizable and not topmost, then hides this button.
        DefInstance.WindowState = FormWindowState.Normal
        DefInstance.FormBorderStyle = FormBorderStyle.Sizable
        DefInstance.Button1.Visible = False
        DefInstance.TopMost = False
    End Sub
End Class
