Partial Class frmPict
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。'
	'Windows フォーム デザイナを使用して変更できます。'
	'コード エディタを使って変更しないでください。'
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPict))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Button1 = New System.Windows.Forms.Button
		Me.ImagePicture = New System.Windows.Forms.PictureBox
		Me.SuspendLayout()
		Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
		Me.Button1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button1.ForeColor = System.Drawing.Color.White
		Me.Button1.Location = New System.Drawing.Point(288, 8)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(24, 24)
		Me.Button1.TabIndex = 1
		Me.Button1.Text = "□"
		Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ToolTip1.SetToolTip(Me.Button1, "元のサイズに戻す")
		Me.Button1.Visible = False
		Me.ImagePicture.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImagePicture.Image = CType(resources.GetObject("ImagePicture.Image"), System.Drawing.Image)
		Me.ImagePicture.Location = New System.Drawing.Point(0, 0)
		Me.ImagePicture.Name = "ImagePicture"
		Me.ImagePicture.Size = New System.Drawing.Size(320, 240)
		Me.ImagePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.ImagePicture.TabIndex = 0
		Me.ImagePicture.TabStop = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.BackColor = System.Drawing.Color.Black
		Me.ClientSize = New System.Drawing.Size(320, 240)
		Me.Controls.Add(Button1)
		Me.Controls.Add(ImagePicture)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmPict"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Penguin Pictcenter"
		Me.ResumeLayout(False)
	End Sub
	Public WithEvents ImagePicture As System.Windows.Forms.PictureBox
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
#End Region 
End Class
