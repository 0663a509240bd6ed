''' <summary>
''' About dialog that fills Label1 on load with the application's title and, on a second line, its
''' version, and closes on OK. DefInstance hands out one shared form and builds a new one whenever
''' the previous one is missing or disposed.
''' </summary>
Friend Class frmVer
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmVer
	Public Shared ReadOnly Property DefInstance() As frmVer
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_vb6FormDefInstance = New frmVer
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
	End Property
#End Region
	Private Sub frmVer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Label1.Text = My.Application.Info.Title & vbCrLf & "バージョン " & My.Application.Info.Version.ToString()
	End Sub
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub
End Class
