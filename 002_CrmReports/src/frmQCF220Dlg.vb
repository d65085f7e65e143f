' Exposes the report-type combo box's selected position as text, and selects its first entry when
' the form loads.
Partial Public Class frmQCF220Dlg

    Friend ReadOnly Property ReportType() As String
        Get
            ' Returns the numeric index, not the item text, such as "0" for the first entry.
            Return CStr(Me.cboReportType.SelectedIndex)
        End Get
    End Property

    Private Sub frmQCF220Dlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cboReportType.SelectedIndex = 0
    End Sub

End Class
