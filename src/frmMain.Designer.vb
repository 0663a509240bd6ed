Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナ サポートコード "
	'フォームは、コンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents TextXY As System.Windows.Forms.TextBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents PictureToolBox As System.Windows.Forms.Panel
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public MainMenu1 As System.Windows.Forms.MainMenu
	Public WithEvents mnuRefresh As System.Windows.Forms.MenuItem
	Public WithEvents M01 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFull As System.Windows.Forms.MenuItem
	Public WithEvents mnuCCopy As System.Windows.Forms.MenuItem
	Public WithEvents mnuCopy As System.Windows.Forms.MenuItem
	Public WithEvents M03 As System.Windows.Forms.MenuItem
	Public WithEvents mnuExit As System.Windows.Forms.MenuItem
	Public WithEvents mnuFile As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelpShow As System.Windows.Forms.MenuItem
	Public WithEvents M02 As System.Windows.Forms.MenuItem
	Public WithEvents mnuAboutShow As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.MenuItem
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.PictureToolBox = New System.Windows.Forms.Panel
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.TextXY = New System.Windows.Forms.TextBox
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
		Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
		Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.mnuFile = New System.Windows.Forms.MenuItem
		Me.mnuRefresh = New System.Windows.Forms.MenuItem
		Me.M01 = New System.Windows.Forms.MenuItem
		Me.mnuFull = New System.Windows.Forms.MenuItem
		Me.mnuCopy = New System.Windows.Forms.MenuItem
		Me.mnuCCopy = New System.Windows.Forms.MenuItem
		Me.M03 = New System.Windows.Forms.MenuItem
		Me.mnuExit = New System.Windows.Forms.MenuItem
		Me.mnuHelp = New System.Windows.Forms.MenuItem
		Me.mnuHelpShow = New System.Windows.Forms.MenuItem
		Me.M02 = New System.Windows.Forms.MenuItem
		Me.mnuAboutShow = New System.Windows.Forms.MenuItem
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.PictureToolBox.SuspendLayout()
		Me.SuspendLayout()
		'
		'PictureToolBox
		'
		Me.PictureToolBox.BackColor = System.Drawing.SystemColors.AppWorkspace
		Me.PictureToolBox.Controls.Add(Me.Text1)
		Me.PictureToolBox.Controls.Add(Me.TextXY)
		Me.PictureToolBox.Controls.Add(Me.Image2)
		Me.PictureToolBox.Controls.Add(Me.Image1)
		Me.PictureToolBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.PictureToolBox.Dock = System.Windows.Forms.DockStyle.Top
		Me.PictureToolBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PictureToolBox.Location = New System.Drawing.Point(0, 0)
		Me.PictureToolBox.Name = "PictureToolBox"
		Me.PictureToolBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PictureToolBox.Size = New System.Drawing.Size(206, 57)
		Me.PictureToolBox.TabIndex = 4
		Me.PictureToolBox.TabStop = True
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.AutoSize = False
		Me.Text1.BackColor = System.Drawing.SystemColors.AppWorkspace
		Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Text1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Text1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Text1.Location = New System.Drawing.Point(24, 32)
		Me.Text1.MaxLength = 0
		Me.Text1.Multiline = True
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(177, 24)
		Me.Text1.TabIndex = 6
		Me.Text1.Text = ""
		'
		'TextXY
		'
		Me.TextXY.AcceptsReturn = True
		Me.TextXY.AutoSize = False
		Me.TextXY.BackColor = System.Drawing.SystemColors.AppWorkspace
		Me.TextXY.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextXY.Cursor = System.Windows.Forms.Cursors.Default
		Me.TextXY.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextXY.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.TextXY.Location = New System.Drawing.Point(24, 8)
		Me.TextXY.MaxLength = 0
		Me.TextXY.Name = "TextXY"
		Me.TextXY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextXY.Size = New System.Drawing.Size(89, 18)
		Me.TextXY.TabIndex = 5
		Me.TextXY.Text = ""
		'
		'Image2
		'
		Me.Image2.BackColor = System.Drawing.SystemColors.AppWorkspace
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(8, 32)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(14, 14)
		Me.Image2.TabIndex = 7
		Me.Image2.TabStop = False
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(8, 8)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(14, 14)
		Me.Image1.TabIndex = 8
		Me.Image1.TabStop = False
		'
		'Combo1
		'
		Me.Combo1.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
		Me.Combo1.BackColor = System.Drawing.SystemColors.Window
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Location = New System.Drawing.Point(16, 408)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(177, 20)
		Me.Combo1.TabIndex = 3
		Me.Combo1.Text = "*.bmp;*.gif;*jpg;*jpeg;*.dib;*.ico;*.cur;*wmf;*.emf"
		'
		'File1
		'
		Me.File1.BackColor = System.Drawing.SystemColors.Window
		Me.File1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.File1.Cursor = System.Windows.Forms.Cursors.Default
		Me.File1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.File1.Hidden = True
		Me.File1.Location = New System.Drawing.Point(8, 248)
		Me.File1.Name = "File1"
		Me.File1.Pattern = "*.bmp;*.gif;*jpg;*jpeg;*.dib;*.ico;*.cur;*wmf;*.emf"
		Me.File1.Size = New System.Drawing.Size(193, 144)
		Me.File1.System = True
		Me.File1.TabIndex = 2
		'
		'Dir1
		'
		Me.Dir1.BackColor = System.Drawing.SystemColors.Window
		Me.Dir1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Dir1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Dir1.IntegralHeight = False
		Me.Dir1.Location = New System.Drawing.Point(8, 88)
		Me.Dir1.Name = "Dir1"
		Me.Dir1.Size = New System.Drawing.Size(193, 152)
		Me.Dir1.TabIndex = 1
		'
		'Drive1
		'
		Me.Drive1.BackColor = System.Drawing.SystemColors.Window
		Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Drive1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Drive1.Location = New System.Drawing.Point(8, 64)
		Me.Drive1.Name = "Drive1"
		Me.Drive1.Size = New System.Drawing.Size(193, 20)
		Me.Drive1.TabIndex = 0
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuHelp})
		'
		'mnuFile
		'
		Me.mnuFile.Index = 0
		Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh, Me.M01, Me.mnuFull, Me.mnuCopy, Me.M03, Me.mnuExit})
		Me.mnuFile.Text = "ファイル(&F)"
		'
		'mnuRefresh
		'
		Me.mnuRefresh.Index = 0
		Me.mnuRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
		Me.mnuRefresh.Text = "ファイルリストの更新"
		'
		'M01
		'
		Me.M01.Index = 1
		Me.M01.Text = "-"
		'
		'mnuFull
		'
		Me.mnuFull.Index = 2
		Me.mnuFull.Shortcut = System.Windows.Forms.Shortcut.F1
		Me.mnuFull.Text = "全画面表示"
		'
		'mnuCopy
		'
		Me.mnuCopy.Index = 3
		Me.mnuCopy.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCCopy})
		Me.mnuCopy.Text = "クリップボードへコピー"
		Me.mnuCopy.Visible = False
		'
		'mnuCCopy
		'
		Me.mnuCCopy.Index = 0
		Me.mnuCCopy.Text = "クリップボードへコピー"
		'
		'M03
		'
		Me.M03.Index = 4
		Me.M03.Text = "-"
		'
		'mnuExit
		'
		Me.mnuExit.Index = 5
		Me.mnuExit.Text = "終了(&X)"
		'
		'mnuHelp
		'
		Me.mnuHelp.Index = 1
		Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpShow, Me.M02, Me.mnuAboutShow})
		Me.mnuHelp.Text = "ヘルプ(&H)"
		'
		'mnuHelpShow
		'
		Me.mnuHelpShow.Index = 0
		Me.mnuHelpShow.Text = "目次(&C)..."
		'
		'M02
		'
		Me.M02.Index = 1
		Me.M02.Text = "-"
		'
		'mnuAboutShow
		'
		Me.mnuAboutShow.Index = 2
		Me.mnuAboutShow.Text = "バージョン情報(&A)..."
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 398)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(206, 40)
		Me.Panel1.TabIndex = 5
		'
		'frmMain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.ClientSize = New System.Drawing.Size(206, 438)
		Me.ControlBox = False
		Me.Controls.Add(Me.Combo1)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.PictureToolBox)
		Me.Controls.Add(Me.File1)
		Me.Controls.Add(Me.Dir1)
		Me.Controls.Add(Me.Drive1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(10, 46)
		Me.MaximizeBox = False
		Me.Menu = Me.MainMenu1
		Me.MinimizeBox = False
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Penguin Pictcenter"
		Me.PictureToolBox.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
