''' <summary>
''' A query form whose read-only properties return the raw text of the beginning ID, ending ID and
''' person name boxes. Pressing the mouse on any of three picker controls opens a modal selection
''' dialog just below that control. When the dialog closes with OK and a non-empty result, the
''' result is written into the matching text box, which then takes focus.
''' </summary>
Public Class frmQCF300Query
    Inherits QCRMBase.QueryFormBase

#Region "物件公開屬性"


    Friend ReadOnly Property BegID() As String
        Get
            BegID = txBegID.Text
        End Get
    End Property

    Friend ReadOnly Property EndID() As String
        Get
            EndID = txEndID.Text
        End Get
    End Property

    Friend ReadOnly Property PersonName() As String
        Get
            PersonName = txPersonName.Text
        End Get
    End Property

#End Region

#Region "未定義之事件"


    ''' <summary>
    ''' All three pickers share this handler and pass the clicked control on as sender.
    ''' </summary>
    Private Sub cboBegPersonID_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboChnName.MouseDown, _
      cboBegPersonID.MouseDown, cboEndPersonID.MouseDown
        ShowSelectForm(sender)
    End Sub

#End Region

#Region "未定義函數"


    Private Sub ShowSelectForm(ByVal sender As Object)
        Dim frm As QCRMPub.frmSelectData
        Dim Xloc As Integer = 3 + Me.Location.X
        ' The horizontal position always uses txBegID's offset, whichever control was clicked;
        ' e.g. form X 100, group box 10, text box 80 gives 193.
        Dim X As Integer = Xloc + GroupBox1.Location.X + txBegID.Location.X
        Dim Yloc As Integer = 23 + Me.Location.Y
        ' Sender is typed Object, so Location and Height are resolved late at run time; Y lands at
        ' the control's bottom edge.
        Dim Y As Integer = Yloc + GroupBox1.Location.Y + sender.Location.Y + sender.Height

        ' Mid from position 4 drops the first three characters, so "cboChnName" becomes "ChnName".
        frm = New QCRMPub.frmSelectData(X, Y, Mid(CStr(sender.name), 4))
        frm.SetParentForm = Me
        Dim FormName As String = CStr(sender.name)
        Select Case FormName
            Case "cboBegPersonID"
                frm.OriDataID = txBegID.Text.Trim
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' An empty selection leaves the existing text untouched.
                    If frm.DataID <> "" Then
                        txBegID.Text = frm.DataID
                        txBegID.Focus()
                    End If
                End If
            Case "cboEndPersonID"
                frm.OriDataID = txEndID.Text.Trim
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm.DataID <> "" Then
                        txEndID.Text = frm.DataID
                        txEndID.Focus()
                    End If
                End If
            Case "cboChnName"
                ' The name lookup starts with no prior ID and reads DataName rather than DataID.
                frm.OriDataID = ""
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm.DataName <> "" Then
                        txPersonName.Text = frm.DataName
                        txPersonName.Focus()
                    End If
                End If
        End Select
        ' ShowDialog does not dispose the form on close, so it is released here.
        frm.Dispose()
    End Sub

#End Region

End Class
