''' <summary>
''' Collects the criteria for a report query: a begin and end ID, a person name, a relation ID, two
''' category numbers and a level number. Each value is typed into a text box and exposed through a
''' read-only Friend property. MouseDown on any of the seven picker buttons goes to ShowSelectForm,
''' which opens a modal QCRMPub.frmSelectData just below that button. When the dialog returns OK
''' with a non-empty result, the value is copied into the matching text box and focus moves there.
''' For the relation, category and level fields, the chosen name also goes into the label beside the
''' box.
''' </summary>
Public Class frmQCF220Query
    Inherits QCRMBase.QueryFormBase

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " 外部存取成員 "

#Region " 存取屬性【BegID】 "

    ''' <summary>
    ''' Returns the box text as typed, without trimming, so callers must trim it themselves if they
    ''' need to.
    ''' </summary>
    Friend ReadOnly Property BegID() As String
        Get
            Return txBegID.Text
        End Get
    End Property

#End Region

#Region " 存取屬性【EndID】 "

    Friend ReadOnly Property EndID() As String
        Get
            Return txEndID.Text
        End Get
    End Property

#End Region

#Region " 存取屬性【PersonName】 "

    Friend ReadOnly Property PersonName() As String
        Get
            Return txPersonName.Text
        End Get
    End Property

#End Region

#Region " 存取屬性【RelationID】 "

    Friend ReadOnly Property RelationID() As String
        Get
            Return txRelationID.Text
        End Get
    End Property

#End Region

#Region " 存取屬性【CategoryNo1】 "

    Friend ReadOnly Property CategoryNo1() As String
        Get
            Return txCategoryNo1.Text
        End Get
    End Property

#End Region

#Region " 存取屬性【CategoryNo2】 "

    Friend ReadOnly Property CategoryNo2() As String
        Get
            Return txCategoryNo2.Text
        End Get
    End Property

#End Region

#Region " 存取屬性【LevelNo】 "

    Friend ReadOnly Property LevelNo() As String
        Get
            Return txLevelNo.Text
        End Get
    End Property

#End Region

#End Region

#Region " 共用子程式 "

#Region " 點擊選窗按鈕時顯示選窗視窗 "

    ''' <summary>
    ''' One handler serves all seven picker buttons, and it fires on MouseDown rather than Click.
    ''' ShowSelectForm uses the sender's name to tell which field to fill.
    ''' </summary>
    Private Sub cboBegPersonID_MouseDown(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.MouseEventArgs) _
                Handles cboChnName.MouseDown, cboEndPersonID.MouseDown, cboBegPersonID.MouseDown, cboCategoryNo1.MouseDown, cboCategoryNo2.MouseDown, cboLevelNo.MouseDown, cboRelationID.MouseDown
        Call ShowSelectForm(sender)
    End Sub

    Private Sub ShowSelectForm(ByVal sender As Object)

        ' X is always built from txBegID's column, so every popup lines up horizontally with the
        ' text boxes. Y uses the pressed button's own top plus its height, so the popup opens
        ' under that button. Reading sender.Location from an Object needs late binding.
        Dim intX As Integer = 3 + MyBase.Location.X + GroupBox1.Location.X + txBegID.Location.X
        Dim intY As Integer = 23 + MyBase.Location.Y + GroupBox1.Location.Y + sender.Location.Y + sender.Height
        ' Mid from position 4 drops the three-letter prefix, so "cboLevelNo" gives "LevelNo" as
        ' the third argument.
        Dim frmSelectData As New QCRMPub.frmSelectData(intX, intY, Mid(sender.name, 4))

        frmSelectData.SetParentForm = Me
        ' A sender name not listed below matches no case, so no dialog is shown, but it is still
        ' disposed.
        Select Case CStr(sender.name)
            Case "cboBegPersonID"
                ' Only the begin and end ID pickers pass the current trimmed text as the original
                ' ID. All the others pass "".
                frmSelectData.OriDataID = txBegID.Text.Trim
                If frmSelectData.ShowDialog() = DialogResult.OK AndAlso frmSelectData.DataID <> "" Then
                    txBegID.Text = frmSelectData.DataID
                    txBegID.Focus()
                End If
            Case "cboEndPersonID"
                frmSelectData.OriDataID = txEndID.Text.Trim
                If frmSelectData.ShowDialog() = DialogResult.OK AndAlso frmSelectData.DataID <> "" Then
                    txEndID.Text = frmSelectData.DataID
                    txEndID.Focus()
                End If
            Case "cboChnName"
                frmSelectData.OriDataID = ""
                ' This case checks and copies DataName, not DataID, because the target box holds a
                ' name.
                If frmSelectData.ShowDialog() = DialogResult.OK AndAlso frmSelectData.DataName <> "" Then
                    txPersonName.Text = frmSelectData.DataName
                    txPersonName.Focus()
                End If
            Case "cboRelationID"
                frmSelectData.OriDataID = ""
                If frmSelectData.ShowDialog() = DialogResult.OK AndAlso frmSelectData.DataID <> "" Then
                    lblRelationName.Text = frmSelectData.DataName
                    txRelationID.Text = frmSelectData.DataID
                    txRelationID.Focus()
                End If
            Case "cboCategoryNo1"
                frmSelectData.OriDataID = ""
                If frmSelectData.ShowDialog() = DialogResult.OK AndAlso frmSelectData.DataID <> "" Then
                    lblCategoryName1.Text = frmSelectData.DataName
                    txCategoryNo1.Text = frmSelectData.DataID
                    txCategoryNo1.Focus()
                End If
            Case "cboCategoryNo2"
                frmSelectData.OriDataID = ""
                If frmSelectData.ShowDialog() = DialogResult.OK AndAlso frmSelectData.DataID <> "" Then
                    lblCategoryName2.Text = frmSelectData.DataName
                    txCategoryNo2.Text = frmSelectData.DataID
                    txCategoryNo2.Focus()
                End If
            Case "cboLevelNo"
                frmSelectData.OriDataID = ""
                If frmSelectData.ShowDialog() = DialogResult.OK AndAlso frmSelectData.DataID <> "" Then
                    lblLevelName.Text = frmSelectData.DataName
                    txLevelNo.Text = frmSelectData.DataID
                    txLevelNo.Focus()
                End If
        End Select

        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after its result has been read.
        frmSelectData.Dispose()
    End Sub

#End Region

#End Region

End Class
