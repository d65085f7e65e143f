Partial Public Class frmQCF301
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' The AutoSize picture box takes the image's size, which raises Resize and refits the window.
    ''' </summary>
    Public Sub LoadPic(ByVal p As Image)
        ' Mono's picture box draws no 24-bit image (a JPEG, say) at its own size, so a 32-bit copy
        ' is shown.
        If p.PixelFormat = Imaging.PixelFormat.Format24bppRgb Then p = New Bitmap(p)
        Me.PictureBox1.Image = p
    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize
        Me.Height = Me.PictureBox1.Height + 27
        Me.Width = Me.PictureBox1.Width + 6
        ' Capped at the primary screen; the auto-scrolling panel scrolls whatever no longer fits.
        Me.Height = IIf(Me.Height > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height, Me.Height)
        Me.Width = IIf(Me.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, Me.Width)
    End Sub
End Class
