Imports System.ComponentModel

Partial Public Class ReportForm
#Region " Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'CRV
        '
        Me.CRV.DisplayGroupTree = True
        Me.CRV.DisplayToolbar = True
        Me.CRV.Name = "CRV"
        Me.CRV.Size = New System.Drawing.Size(608, 365)
        '
        'ReportForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(608, 365)
        Me.Name = "ReportForm"
        Me.Text = "ReportForm"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
