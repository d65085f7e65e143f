''' <summary>
''' A print dialog that collects a begin and end ID range, a person name and a relation ID, and
''' exposes them through properties. A mouse-down on any of four combo boxes opens a selection popup
''' under the clicked control and copies the chosen value into the matching text box. The print
''' button opens a report form that is handed this dialog.
''' </summary>
Public Class frmQCF222Dlg
    Inherits QCRMBase.PrintFormBase

#Region "Property"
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
#End Region
#Region "Public Method"
    ''' <summary>
    ''' One handler serves all four combo boxes, and ShowSelectForm uses the sender to decide which
    ''' field to fill.
    ''' </summary>
    Private Sub cboBegPersonID_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboEndPersonID.MouseDown, cboChnName.MouseDown, cboBegPersonID.MouseDown, cboRelationID.MouseDown
        Call ShowSelectForm(sender)
    End Sub

    Private Sub ShowSelectForm(ByVal sender As Object)
        Dim frmS As QCRMPub.frmSelectData
        ' X always uses txBegID's horizontal offset, so the popup lines up with the text box
        ' column whichever combo box was clicked.
        Dim X As Integer = 3 + Me.Location.X + GroupBox1.Location.X + txBegID.Location.X
        ' sender is typed Object, so Location and Height are resolved late, at run time.
        Dim Y As Integer = 23 + Me.Location.Y + GroupBox1.Location.Y + sender.Location.Y + sender.Height
        Dim Selwhat As String
        ' Mid from position 4 drops the three-letter prefix of the control name, so
        ' "cboRelationID" passes "RelationID".
        frmS = New QCRMPub.frmSelectData(X, Y, Mid(sender.name, 4))
        frmS.SetParentForm = Me
        Selwhat = sender.name
        If Selwhat = "cboBegPersonID" Then
            frmS.OriDataID = txBegID.Text.Trim()
            If frmS.ShowDialog() = DialogResult.OK Then
                ' An empty DataID leaves the current text unchanged.
                If frmS.DataID <> "" Then
                    txBegID.Text = frmS.DataID
                    txBegID.Focus()
                End If
            End If
        ElseIf Selwhat = "cboEndPersonID" Then
            frmS.OriDataID = txEndID.Text.Trim()
            If frmS.ShowDialog() = DialogResult.OK Then
                If frmS.DataID <> "" Then
                    txEndID.Text = frmS.DataID
                    txEndID.Focus()
                End If
            End If
        ElseIf Selwhat = "cboChnName" Then
            frmS.OriDataID = ""
            If frmS.ShowDialog() = DialogResult.OK Then
                ' This branch tests and copies DataName rather than DataID.
                If frmS.DataName <> "" Then
                    txPersonName.Text = frmS.DataName
                    txPersonName.Focus()
                End If
            End If
        ElseIf Selwhat = "cboRelationID" Then
            frmS.OriDataID = ""
            If frmS.ShowDialog() = DialogResult.OK Then
                If frmS.DataID <> "" Then
                    lblRelationName.Text = frmS.DataName
                    txRelationID.Text = frmS.DataID
                    txRelationID.Focus()
                End If
            End If
        End If
        ' The popup is disposed after every branch, including a sender name matching none.
        frmS.Dispose()
    End Sub
#End Region

    Private Sub frmQCF222Dlg_PrintOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PrintOK_Click
        Dim frmR As New ReportForm(Me)
        ' Show is not modal, so this dialog stays open while the report form is shown.
        frmR.Show()
    End Sub
End Class
