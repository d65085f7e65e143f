' Collects report criteria: a person ID range, a person name and a date range. Mouse-down on any
' of the three combo boxes opens a frmSelectData picker under that combo, and a non-empty pick is
' copied into the matching text box. Date pickers write their formatted value into text boxes,
' which the properties expose. Confirming print hands this dialog to a new ReportForm.
Imports QCRMDBDAL
Imports QCRMPub
Imports QCRMBase

Partial Public Class frmQCF226Dlg

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Values come back untrimmed, whereas ShowSelectForm trims the ID before seeding the picker.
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

    Friend ReadOnly Property BegDate() As String
        Get
            Return txBegDate.Text
        End Get
    End Property
    Friend ReadOnly Property EndDate() As String
        Get
            Return txEndDate.Text
        End Get
    End Property

    Private Sub cboBegPersonID_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboBegPersonID.MouseDown, cboEndPersonID.MouseDown, cboChnName.MouseDown
        Call ShowSelectForm(sender)
    End Sub
    Private Sub ShowSelectForm(ByVal sender As Object)
        ' X always follows txBegID's column, so every picker lines up with it horizontally, while
        ' Y puts it just under the clicked control; sender is late-bound and must be a control
        ' with Location and Height.
        Dim X As Integer = Me.Location.X + GroupBox1.Location.X + txBegID.Location.X
        Dim y As Integer = Me.Location.Y + GroupBox1.Location.Y + sender.Location.Y + sender.Height
        ' Mid drops the first three characters of the control name, so "cboEndPersonID" becomes
        ' "EndPersonID".
        Dim DropForm As frmSelectData = New frmSelectData(X, y, Mid(sender.name, 4))
        DropForm.SetParentForm = Me
        Select Case CStr(sender.name)
            Case "cboBegPersonID"
                DropForm.OriDataID = txBegID.Text.Trim
                If DropForm.ShowDialog = DialogResult.OK Then
                    ' An empty DataID keeps the existing text even when OK was pressed.
                    If DropForm.DataID <> "" Then
                        txBegID.Text = DropForm.DataID
                        txBegID.Focus()
                    End If
                End If
            Case "cboEndPersonID"
                DropForm.OriDataID = txEndID.Text.Trim
                If DropForm.ShowDialog = DialogResult.OK Then
                    If DropForm.DataID <> "" Then
                        txEndID.Text = DropForm.DataID
                        txEndID.Focus()
                    End If
                End If
            Case "cboChnName"
                ' The name lookup starts with no preselected ID.
                DropForm.OriDataID = ""
                If DropForm.ShowDialog = DialogResult.OK Then
                    If DropForm.DataName <> "" Then
                        txPersonName.Text = DropForm.DataName
                        txPersonName.Focus()
                    End If
                End If
        End Select
        ' Needed because a form shown with ShowDialog is not disposed when it closes.
        DropForm.Dispose()
    End Sub
    Private Sub frmQCF226Dlg_PrintOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PrintOK_Click
        Dim RptForm As ReportForm = New ReportForm(Me)
        RptForm.Show()
    End Sub

    Private Sub dtBegDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBegDate.ValueChanged, dtEndDate.ValueChanged
        Dim aPub As New QCRMDBDAL.Utility
        Dim PickedDate As String = aPub.FormatDateString(sender.text)
        ' Both pickers share this handler; the picker's name decides which text box receives the
        ' value.
        Select Case CType(sender, DateTimePicker).Name
            Case "dtBegDate"
                txBegDate.Text = PickedDate
            Case "dtEndDate"
                txEndDate.Text = PickedDate
        End Select
    End Sub
End Class
