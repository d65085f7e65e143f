''' <summary>
''' Serves as the wizard's first step: pressing Next records the data source picked in the list and
''' sends the wizard to the matching first setup form.
''' </summary>
Public Class frmChooseSource

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定
    End Sub

    Private Sub frmChooseSource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.butPrior.Enabled = False
        Me.ListBox1.SelectedIndex = 0
    End Sub

    Private Sub frmChooseSource_ClickNextButton(ByVal sender As Object) Handles Me.ClickNextButton
        ' Clearing the shared settings drops values from any earlier pass, so the next forms start
        ' empty.
        SetInfo.List.Clear()
        SetInfo.SelectDataSource = CType(Me.ListBox1.SelectedIndex, DataSourceType)
        ' The list index is cast straight to DataSourceType, so the list items must stay in the
        ' enum's order.
        Select Case CType(Me.ListBox1.SelectedIndex, DataSourceType)
            Case DataSourceType.SQLServer
                Me.ActionForm = GetType(frmSQLServer1)
            Case DataSourceType.Excel
                Me.ActionForm = GetType(frmExcel1)
            Case DataSourceType.Text
                Me.ActionForm = GetType(frmText1)
        End Select
        SetInfo.SelectDataSource = CType(Me.ListBox1.SelectedIndex, DataSourceType)
    End Sub
End Class
