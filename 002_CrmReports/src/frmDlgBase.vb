' A report filter dialog whose text boxes hold a customer ID range, a name, a relationship, two
' category numbers and a level, read back through properties. Pressing the mouse on any of the
' seven combo boxes opens a modal frmSelectData just below that box. A non-empty pick is copied
' into the matching text box, and for code fields its name goes into the label beside it. PrintOK
' opens a ReportForm that is given this dialog.
Imports System.Data.SqlClient
Imports QCRMBase
Imports QCRMPub
Imports QCRMDBDAL

Partial Public Class frmDlgBase

    Public Sub New()
        MyBase.New()

        '此項呼叫為 Windows Form Designer 所需要的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定

    End Sub

    ''' <summary>
    ''' The range bounds can be read and set; the other filters below are read-only, so they change
    ''' only through typing or the picker.
    ''' </summary>
    Friend Property BegID() As String
        Get
            Return txBegID.Text
        End Get
        Set(ByVal Value As String)
            txBegID.Text = Value
        End Set
    End Property


    Friend Property EndID() As String
        Get
            Return txEndID.Text
        End Get
        Set(ByVal Value As String)
            txEndID.Text = Value
        End Set
    End Property

    Friend ReadOnly Property PersonName() As String
        Get
            Return txPersonName.Text
        End Get
    End Property

    Friend ReadOnly Property RelationID() As String
        Get
            Return txRelationID.Text
        End Get
    End Property

    Friend ReadOnly Property CategoryNo1() As String
        Get
            Return txCategoryNo1.Text
        End Get
    End Property

    Friend ReadOnly Property CategoryNo2() As String
        Get
            Return txCategoryNo2.Text
        End Get
    End Property

    Friend ReadOnly Property LevelNo() As String
        Get
            Return txLevelNo.Text
        End Get
    End Property

    ''' <summary>
    ''' One handler serves all seven combo boxes, so the shared routine must tell them apart by the
    ''' control's name.
    ''' </summary>
    Private Sub cboBegPersonID_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboLevelNo.MouseDown, cboCategoryNo2.MouseDown, cboCategoryNo1.MouseDown, cboRelationID.MouseDown, cboChnName.MouseDown, cboEndPersonID.MouseDown, cboBegPersonID.MouseDown
        ShowSelectForm(sender)
    End Sub
    Private Sub ShowSelectForm(ByVal sender As Object)

        Dim x, y As Integer
        ' Every popup lines up horizontally with txBegID, whichever combo was clicked. Its
        ' vertical position is the clicked control's bottom edge, with that control's location
        ' taken as relative to GroupBox1 and the form.
        x = Me.Location.X + Me.GroupBox1.Location.X + txBegID.Location.X
        ' sender is an Object, so Location and Height are resolved by late binding at run time.
        y = Me.Location.Y + Me.GroupBox1.Location.Y + sender.Location.Y + sender.Height
        ' Mid from position 4 drops the three-letter prefix, so "cboLevelNo" passes "LevelNo" as
        ' the kind of data to list.
        Dim SelectForm As New frmSelectData(x, y, Mid(sender.name, 4))            '實例化frmSelectData為一新窗體
        SelectForm.SetParentForm = Me   '傳遞給frmSelectData一個本窗體的參數
        Dim SendName As String
        SendName = sender.name      '獲得sender的name
        Select Case SendName
            Case "cboBegPersonID"
                ' Only the start and end customer pickers receive the current trimmed text as a
                ' starting ID; all others get "".
                SelectForm.OriDataID = txBegID.Text.Trim     '開始客戶
                If SelectForm.ShowDialog() = DialogResult.OK Then    '如果成功返回且數據不為空
                    ' An empty DataID is treated like a cancel, and the existing text stays
                    ' unchanged.
                    If SelectForm.DataID <> "" Then
                        txBegID.Text = SelectForm.DataID        '在返回變量中取出結果賦值給txBegID
                        txBegID.Focus()         '設置文本框txBegID獲得焦點
                    End If
                End If
            Case "cboEndPersonID"            '結束客戶
                SelectForm.OriDataID = txEndID.Text.Trim
                If SelectForm.ShowDialog() = DialogResult.OK Then
                    If SelectForm.DataID <> "" Then
                        txEndID.Text = SelectForm.DataID
                        txEndID.Focus()
                    End If
                End If
            Case "cboChnName"            '中文名稱
                SelectForm.OriDataID = ""
                If SelectForm.ShowDialog() = DialogResult.OK Then
                    ' The name picker is checked on DataName rather than DataID and fills only the
                    ' text box, with no label.
                    If SelectForm.DataName <> "" Then
                        txPersonName.Text = SelectForm.DataName
                        txPersonName.Focus()
                    End If
                End If
            Case "cboRelationID"            '與我關係
                SelectForm.OriDataID = ""
                If SelectForm.ShowDialog() = DialogResult.OK Then
                    If SelectForm.DataID <> "" Then
                        ' Code fields store the ID in the text box that the property returns and
                        ' show the matching name in the label.
                        lblRelationName.Text = SelectForm.DataName
                        txRelationID.Text = SelectForm.DataID
                        txRelationID.Focus()
                    End If
                End If
            Case "cboCategoryNo1"            '關係大類
                SelectForm.OriDataID = ""
                If SelectForm.ShowDialog() = DialogResult.OK Then
                    If SelectForm.DataID <> "" Then
                        lblCategoryName1.Text = SelectForm.DataName
                        txCategoryNo1.Text = SelectForm.DataID
                        txCategoryNo1.Focus()
                    End If
                End If
            Case "cboCategoryNo2"            '關係小類 
                SelectForm.OriDataID = ""
                If SelectForm.ShowDialog() = DialogResult.OK Then
                    If SelectForm.DataID <> "" Then
                        lblCategoryName2.Text = SelectForm.DataName
                        txCategoryNo2.Text = SelectForm.DataID
                        txCategoryNo2.Focus()
                    End If
                End If
            Case "cboLevelNo"            '關係等級
                SelectForm.OriDataID = ""
                If SelectForm.ShowDialog() = DialogResult.OK Then
                    If SelectForm.DataID <> "" Then
                        lblLevelName.Text = SelectForm.DataName
                        txLevelNo.Text = SelectForm.DataID
                        txLevelNo.Focus()
                    End If
                End If
        End Select
        ' A form shown with ShowDialog is not disposed on close, so it is released here after
        ' every branch.
        SelectForm.Dispose()
    End Sub
    Private Sub frmDlgBase_PrintOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PrintOK_Click
        ' Show is modeless, so this dialog stays open while the report form runs with a reference
        ' to it.
        Dim frm As New ReportForm(Me)
        frm.Show()
    End Sub

End Class
