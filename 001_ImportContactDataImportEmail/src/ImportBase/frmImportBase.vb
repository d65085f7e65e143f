Namespace Global.jalroNex.ImportBase
    ''' <summary>
    ''' Base of the wizard's launcher frmMain: a fixed dialog in the middle of the screen.
    ''' </summary>
    Public Class frmImportBase
        Inherits System.Windows.Forms.Form

        Public Sub New()
            MyBase.New()
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ControlBox = False
            Me.ShowInTaskbar = False
            ' The forms are laid out in pixels for their design font; Mono's default font would
            ' rescale them through AutoScaleBaseSize.
            Me.AutoScale = False
        End Sub
    End Class
End Namespace
