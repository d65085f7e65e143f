Namespace Global.QCRMPub

    ''' <summary>
    ''' The lookup popup of a criterion: the codes and names of the key it is given, at the place it
    ''' is given. A double-click, Enter or OK picks the row into DataID and DataName.
    ''' </summary>
    Public Class frmSelectData
        Inherits Form

        Private WithEvents lvData As New ListView
        Private WithEvents butOK As New Button
        ''' <summary>
        ''' The picked code and name both stay "" until OK or a double-click finds a selected row.
        ''' </summary>
        Private _DataID As String = ""
        Private _DataName As String = ""
        Private _OriDataID As String = ""

        ''' <summary>
        ''' X and Y place the popup exactly, because StartPosition is Manual. The rows are read from
        ''' the database here, during construction.
        ''' </summary>
        Public Sub New(ByVal X As Integer, ByVal Y As Integer, ByVal SelectKey As String)
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(X, Y)
            Me.Size = New Size(320, 260)
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
            Me.ShowInTaskbar = False
            Me.Text = "開窗查詢"
            lvData.View = View.Details
            lvData.FullRowSelect = True
            lvData.HideSelection = False
            lvData.MultiSelect = False
            lvData.Dock = DockStyle.Fill
            lvData.Columns.Add("編號", 100)
            lvData.Columns.Add("名稱", 180)
            butOK.Text = "確定"
            butOK.Dock = DockStyle.Bottom
            ' Making OK the AcceptButton is what lets Enter pick the selected row.
            Me.AcceptButton = butOK
            ' Order matters here: the control added last is docked first. The button therefore
            ' takes the bottom edge and the list fills what is left.
            Me.Controls.Add(lvData)
            Me.Controls.Add(butOK)
            For Each dr As DataRow In New QCRMDBDAL.GetData().GetSelectData(SelectKey).Rows
                lvData.Items.Add(New ListViewItem(New String() {Convert.ToString(dr("DataID")), Convert.ToString(dr("DataName"))}))
            Next
        End Sub

        Public WriteOnly Property SetParentForm() As Form
            Set(ByVal Value As Form)
                ' Setting Owner keeps the popup above its parent form.
                Me.Owner = Value
            End Set
        End Property

        ''' <summary>
        ''' The code shown picked when the popup opens.
        ''' </summary>
        Public Property OriDataID() As String
            Get
                Return _OriDataID
            End Get
            Set(ByVal Value As String)
                _OriDataID = Value
                For Each lvi As ListViewItem In lvData.Items
                    ' Only the item whose code equals Value ends up selected. If no item matches,
                    ' nothing is selected.
                    lvi.Selected = (lvi.Text = Value)
                    If lvi.Selected Then lvi.EnsureVisible()
                Next
            End Set
        End Property

        Public ReadOnly Property DataID() As String
            Get
                Return _DataID
            End Get
        End Property

        Public ReadOnly Property DataName() As String
            Get
                Return _DataName
            End Get
        End Property

        ''' <summary>
        ''' Handles both OK and a double-click on the list. DialogResult is set to OK even when no
        ''' row is selected, and in that case DataID keeps its previous value.
        ''' </summary>
        Private Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click, lvData.DoubleClick
            If lvData.SelectedItems.Count > 0 Then
                _DataID = lvData.SelectedItems(0).Text
                ' SubItems(1) is the name column; Text is the code column.
                _DataName = lvData.SelectedItems(0).SubItems(1).Text
            End If
            Me.DialogResult = DialogResult.OK
        End Sub
    End Class

End Namespace
