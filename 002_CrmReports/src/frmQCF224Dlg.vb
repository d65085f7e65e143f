' Lets the user pick an industry name from a popup selection window. Pressing the mouse on the
' industry combo box opens the window just below that control. If the user confirms a non-empty
' choice, its name goes into the text box that IndustryName returns.
Partial Public Class frmQCF224Dlg
    Inherits frmDlgBase

    Public Sub New()
        MyBase.New()

        '這個呼叫是 Windows 窗體設計工具所必須的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定。

    End Sub

    Friend ReadOnly Property IndustryName() As String
        Get
            Return txIndustryName.Text
        End Get
    End Property

    Private Sub cboIndustryName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboIndustryName.MouseDown

        ShowSelectForm(sender)

    End Sub

    Private Sub ShowSelectForm(ByVal sender As Object)
        Dim MyForm As QCRMPub.frmSelectData   '自己的select視窗
        Dim WinX, WinY As Integer  '要顯示視窗的位置
        Dim tmpText As String   '暫時存放textbox的字串
        WinX = Me.Location.X + GroupBox1.Location.X + txBegID.Location.X
        ' The popup's horizontal position lines up with txBegID, and its top sits just under the
        ' clicked control; sender's Location and Height are read through late binding.
        WinY = Me.Location.Y + GroupBox1.Location.Y + sender.Location.Y + sender.Height
        ' Mid from position 4 drops the prefix, so "cboIndustryName" becomes "IndustryName".
        MyForm = New QCRMPub.frmSelectData(WinX, WinY, Mid(sender.name, 4))
        MyForm.SetParentForm = Me
        tmpText = sender.name

        Select Case tmpText
            Case "cboIndustryName"
                MyForm.OriDataID = ""
                If MyForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' An empty DataID leaves the text box unchanged, even after OK.
                    If MyForm.DataID <> "" Then
                        txIndustryName.Text = MyForm.DataName
                        txIndustryName.Focus()
                    End If
                End If
        End Select
        ' A form shown with ShowDialog is not disposed on close.
        MyForm.Dispose()
    End Sub

End Class
