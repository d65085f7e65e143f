' Main form of the contact import tool: one button runs the import wizard, another asks whether to
' quit, and a handler opens the help file.
Imports ImportContactData.ImportEmail
Imports System.Data.SqlClient
Imports System.Threading
Imports jalroNex.ImportBase
Namespace Global.ImportContactData
    Partial Public Class frmMain

        Public Sub New()
            MyBase.New()

            '此為 Windows Form 設計工具所需的呼叫。
            InitializeComponent()

            '在 InitializeComponent() 呼叫之後加入任何初始設定

        End Sub

        Dim th As Thread
        Dim finishCode As Boolean = False
        Dim ds As DataSet

        ''' <summary>
        ''' The wizard's result is not used; the form is shown again after the wizard ends either
        ''' way.
        ''' </summary>
        Private Sub butImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butImport.Click
            Dim myHelper As New ImportEmail.Helper
            If myHelper.Start Then

                '有資料輸入
            End If

            Me.Show()
        End Sub

        Private Sub butStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStop.Click
            ' Setting DialogResult closes a modally shown form; answering No leaves it open.
            If MessageBox.Show("是否要結束人員資料匯入精靈？", "訊息", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Me.DialogResult = DialogResult.Cancel
            End If

        End Sub

        Private Sub butGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Help.ShowHelp(Me, "Resources/ImportCustData.chm")
        End Sub
    End Class

End Namespace
