''' <summary>
''' Base wizard form that gives each page Prior, Next and Stop buttons, a fixed 500×320 size and a
''' title prefix. Button clicks are turned into protected events that subclasses handle, but only
''' once SetInfo has been assigned; until then Prior and Next do nothing, and Stop just closes the
''' form. When SetInfo is present, Stop asks for confirmation. Answering No resets DialogResult to
''' None so the form stays open. Any other answer raises the stop event before the form closes.
''' Subclasses set button state through SetButtonEnabled and relabel Next through NextButtonText.
''' </summary>
Public Class frmBase

	Public Sub New()
		MyBase.New()

		'這個呼叫為 Windows Form 設計工具所必須的。
		InitializeComponent()

		'在 InitializeComponent() 呼叫之後加入任何初始設定
		' The pages are laid out in pixels for their design font; Mono's default font would
		' rescale them through AutoScaleBaseSize.
		Me.AutoScale = False
	End Sub

#Region "變數"
	Protected Delegate Sub ClickPriorButtonEventHandler(ByVal sender As Object)
	Protected Event ClickPriorButton As ClickPriorButtonEventHandler

	Protected Delegate Sub ClickNextButtonEventHandler(ByVal sender As Object)
	Protected Event ClickNextButton As ClickNextButtonEventHandler

	Protected Delegate Sub ClickStopButtonEventHandler(ByVal sender As Object)
	Protected Event ClickStopButton As ClickStopButtonEventHandler
#End Region

#Region "Form Event"
	Private Sub frmBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Size = New Size(500, 320)
		Me.Text = "匯入精靈 " & Me.Text
	End Sub

	Private Function BeforeButtonClick() As Boolean
		If SetInfo Is Nothing Then
			Return False
		Else
			Return True
		End If
	End Function

	Private Sub butPrior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPrior.Click
		If BeforeButtonClick() = True Then RaiseEvent ClickPriorButton(sender)
	End Sub

	Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click
		If BeforeButtonClick() = True Then RaiseEvent ClickNextButton(sender)
	End Sub

	Private Sub butStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStop.Click
		If BeforeButtonClick() = True Then
			Select Case MessageBox.Show("您確定要取消執行匯入精靈 ?", "訊息", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
				Case DialogResult.No
					Me.DialogResult = DialogResult.None
					Exit Sub
				Case Else
			End Select
			RaiseEvent ClickStopButton(sender)
		End If
		Me.Close()
	End Sub
#End Region

#Region "ActionForm"

	Protected Sub SetButtonEnabled(ByVal isPrior As Boolean, ByVal isOK As Boolean, ByVal isCancel As Boolean)
		Me.butPrior.Enabled = isPrior
		Me.butNext.Enabled = isOK
		Me.butStop.Enabled = isCancel
	End Sub
	Protected WriteOnly Property NextButtonText() As String
		Set(ByVal Value As String)
			Me.butNext.Text = Value
		End Set
	End Property

	Private _ActionForm As Type
	Public Property ActionForm() As Type
		Get
			Return _ActionForm
		End Get
		Set(ByVal Value As Type)
			_ActionForm = Value
		End Set
	End Property

	Private _SetInfo As SettingInfo
	Public Property SetInfo() As SettingInfo
		Get
			Return _SetInfo
		End Get
		Set(ByVal Value As SettingInfo)
			_SetInfo = Value
		End Set
	End Property
#End Region
End Class
