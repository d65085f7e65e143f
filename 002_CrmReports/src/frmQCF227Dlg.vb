' A dialog that gathers report criteria (a begin ID, an end ID, a person name and an education
' name) in text boxes and exposes them through properties. Pressing the mouse on any of four combo
' boxes opens a QCRMPub.frmSelectData picker just below that control. The value picked there is
' copied into the matching text box. When the base form raises PrintOK_Click, a ReportForm is
' built with this dialog and shown.
Partial Public Class frmQCF227Dlg

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

    End Sub

    Friend Property BegID() As String
        Get
            Return Me.txBegID.Text
        End Get
        Set(ByVal Value As String)
            Me.txBegID.Text = Value
        End Set
    End Property
    Friend Property EndID() As String
        Get
            Return Me.txEndID.Text
        End Get
        Set(ByVal Value As String)
            Me.txEndID.Text = Value
        End Set
    End Property
    Friend ReadOnly Property PersonName() As String
        Get
            Return Me.txPersonName.Text
        End Get
    End Property
    Friend ReadOnly Property EduName() As String
        Get
            Return Me.txEduName.Text
        End Get
    End Property

    Private Sub cboBegPersonID_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboBegPersonID.MouseDown, cboChnName.MouseDown, cboEndPersonID.MouseDown, cboEduName.MouseDown
        ShowSelectForm(sender)

    End Sub
    Private Sub ShowSelectForm(ByVal sender As Object)
        ' The picker's X is the form X plus GroupBox1's X plus txBegID's X, so every picker lines
        ' up with the begin ID box. Its Y sits just under the clicked control: form (100,50),
        ' group box (10,20), txBegID X 80, sender Y 30 and height 20 give (190,120).
        Dim x As Integer = MyBase.Location.X
        Dim y As Integer = MyBase.Location.Y
        x += Me.GroupBox1.Location.X
        y += Me.GroupBox1.Location.Y

        ' Mid from position 4 drops the first three characters of the control name, so
        ' "cboEduName" passes "EduName".
        Dim SelectForm As New QCRMPub.frmSelectData(x + Me.txBegID.Location.X, y + sender.Location.Y + sender.Height, Mid(sender.name, 4))
        SelectForm.SetParentForm = Me
        Dim senderName As String = sender.name

        If senderName = cboBegPersonID.Name Then
            SelectForm.OriDataID = Me.txBegID.Text
            If SelectForm.ShowDialog() = DialogResult.OK Then
                If SelectForm.DataID <> "" Then
                    txBegID.Text = SelectForm.DataID
                    txBegID.Focus()
                End If
            End If
        ElseIf senderName = cboEndPersonID.Name Then
            SelectForm.OriDataID = Me.txEndID.Text.Trim
            If SelectForm.ShowDialog() = DialogResult.OK Then
                If SelectForm.DataID <> "" Then
                    txEndID.Text = SelectForm.DataID
                    txEndID.Focus()
                End If
            End If

        ElseIf senderName = cboChnName.Name Then
            ' The name pickers start with no preselected ID.
            SelectForm.OriDataID = ""
            If SelectForm.ShowDialog() = DialogResult.OK Then
                If SelectForm.DataName <> "" Then
                    txPersonName.Text = SelectForm.DataName
                    txPersonName.Focus()
                End If
            End If
        ElseIf senderName = cboEduName.Name Then
            SelectForm.OriDataID = ""
            If SelectForm.ShowDialog() = DialogResult.OK Then
                If SelectForm.DataID <> "" Then
                    txEduName.Text = SelectForm.DataName
                    txEduName.Focus()
                End If
            End If
        End If

        ' Runs after whichever branch was taken, because a form shown with ShowDialog is not
        ' disposed when it closes.
        SelectForm.Dispose()
    End Sub

    Private Sub frmQCF227Dlg_PrintOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PrintOK_Click
        Dim rptfrm As New ReportForm(Me)
        ' Show is modeless, so the dialog stays open beside the report.
        rptfrm.Show()

    End Sub
End Class
