Namespace Global.QCRMBase

    ''' <summary>
    ''' The CRM's MDI main form. PersonID hands a person over to the child form activated next.
    ''' </summary>
    Public Class MDIFormBase
        Inherits Form

        Private _PersonID As String = ""

        Public Sub New()
            Me.IsMdiContainer = True
        End Sub

        ''' <summary>
        ''' The maintenance form made the active child is activated, as Mono does not do it itself.
        ''' </summary>
        Protected Overrides Sub OnMdiChildActivate(ByVal e As EventArgs)
            MyBase.OnMdiChildActivate(e)
            If TypeOf Me.ActiveMdiChild Is frmBase Then CType(Me.ActiveMdiChild, frmBase).ActivateAsMdiChild()
        End Sub

        Public Property PersonID() As String
            Get
                Return _PersonID
            End Get
            Set(ByVal Value As String)
                _PersonID = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A form of the CRM that maintains no data set through the toolbar.
    ''' </summary>
    Public Class NonFormBase
        Inherits Form

        Public Sub New()
            Me.StartPosition = FormStartPosition.CenterParent
            ' Laid out in pixels for the design font, not rescaled by Mono's default font.
            Me.AutoScale = False
        End Sub
    End Class

    ''' <summary>
    ''' A criteria dialog: the criteria in GroupBox1, OK and Cancel below it.
    ''' </summary>
    Public Class QueryFormBase
        Inherits Form

        Friend WithEvents GroupBox1 As New GroupBox
        Friend WithEvents butOK As New Button
        Friend WithEvents butCancel As New Button

        Public Sub New()
            Me.StartPosition = FormStartPosition.CenterParent
            ' Laid out in pixels for the design font, not rescaled by Mono's default font.
            Me.AutoScale = False
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            GroupBox1.Bounds = New Rectangle(24, 56, 384, 104)
            butOK.Bounds = New Rectangle(256, 176, 75, 24)
            butOK.Text = "確定"
            butCancel.Bounds = New Rectangle(336, 176, 75, 24)
            butCancel.Text = "取消"
            butCancel.DialogResult = DialogResult.Cancel
            Me.CancelButton = butCancel
            Me.Controls.Add(GroupBox1)
            Me.Controls.Add(butOK)
            Me.Controls.Add(butCancel)
        End Sub

        Protected Overridable Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
            Me.DialogResult = DialogResult.OK
        End Sub
    End Class

    ''' <summary>
    ''' A print dialog: OK raises PrintOK_Click, whose handler opens the report, and closes the dialog.
    ''' </summary>
    Public Class PrintFormBase
        Inherits QueryFormBase

        Public Event PrintOK_Click(ByVal sender As Object, ByVal e As EventArgs)

        Protected Overrides Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent PrintOK_Click(sender, e)
            MyBase.butOK_Click(sender, e)
        End Sub
    End Class

    ''' <summary>
    ''' The report window: the viewer CRV fills it.
    ''' </summary>
    Public Class ReportFormBase
        Inherits Form

        Protected WithEvents CRV As New CrystalDecisions.Windows.Forms.CrystalReportViewer

        Public Sub New()
            CRV.Dock = DockStyle.Fill
            ' Laid out in pixels for the design font, not rescaled by Mono's default font.
            Me.AutoScale = False
            Me.Controls.Add(CRV)
        End Sub

        ''' <summary>
        ''' The folder of the report layouts, ending in a separator.
        ''' </summary>
        Protected Function GetReportPath() As String
            Return System.IO.Path.Combine(Application.StartupPath, "Reports") & System.IO.Path.DirectorySeparatorChar
        End Function

        ''' <summary>
        ''' Owned by the main window, the report stays above it when the print dialog that opened
        ''' the report closes and hands the focus back.
        ''' </summary>
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If Me.Owner Is Nothing Then Me.Owner = Application.OpenForms.OfType(Of MDIFormBase)().FirstOrDefault()
            MyBase.OnLoad(e)
        End Sub
    End Class

End Namespace
