Partial Public Class frmQCF223Dlg
    Inherits frmDlgBase

    Public Sub New()
        ' The base must construct first, because InitializeComponent adjusts inherited controls
        ' like GroupBox1.
        MyBase.New()

        '這個呼叫是 Windows 窗體設計工具所必須的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定。

    End Sub

End Class
