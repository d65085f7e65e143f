''' <summary>
''' The CRM's main window: its menu opens person maintenance as a child window, and the
''' business cards of all people and the report dialogs that no other form opens.
''' </summary>
Public Class frmMain
    Inherits QCRMBase.MDIFormBase

    ''' <summary>
    ''' It becomes MainMenuStrip in the constructor.
    ''' </summary>
    Friend WithEvents mnuMain As New MenuStrip

    Public Sub New()
        MyBase.New()
        Me.Text = "客戶關係管理"
        Me.Size = New Size(1024, 740)
        ' The size set first becomes the restore size when the maximized window is restored.
        Me.WindowState = FormWindowState.Maximized
        Dim mnuData As New ToolStripMenuItem("資料維護")
        mnuData.DropDownItems.Add("人員基本資料", Nothing, AddressOf mnuQCF220_Click).Name = "mnuQCF220"
        mnuData.DropDownItems.Add("名片資料", Nothing, AddressOf mnuQCF300_Click).Name = "mnuQCF300"
        Dim mnuReport As New ToolStripMenuItem("報表")
        mnuReport.DropDownItems.Add("人員報表 (QCF223)", Nothing, AddressOf mnuQCF223_Click).Name = "mnuQCF223"
        mnuReport.DropDownItems.Add("人員行業報表 (QCF224)", Nothing, AddressOf mnuQCF224_Click).Name = "mnuQCF224"
        ' The exit item closes the main window through an inline handler.
        mnuMain.Items.AddRange(New ToolStripItem() {mnuData, mnuReport, New ToolStripMenuItem("離開", Nothing, Sub(sender As Object, e As EventArgs) Me.Close())})
        Me.MainMenuStrip = mnuMain
        Me.Controls.Add(mnuMain)
    End Sub

    ''' <summary>
    ''' Person maintenance opens as a modeless MDI child, so several can be open at once.
    ''' </summary>
    Private Sub mnuQCF220_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As New frmQCF220
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Modal forms are not disposed when they close, so each one is disposed once ShowDialog
    ''' returns.
    ''' </summary>
    Private Sub mnuQCF300_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As New frmQCF300
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub mnuQCF223_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim dlg As New frmQCF223Dlg
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

    Private Sub mnuQCF224_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim dlg As New frmQCF224Dlg
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub
End Class
