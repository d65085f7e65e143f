Namespace Global.zalveRel.WinControls
    Public Enum LineStyle
        OneLine
        TwoLine
    End Enum

    ''' <summary>
    ''' A horizontal rule: one line in ForeColor, and for TwoLine a second line in ShdowColor
    ''' under it.
    ''' </summary>
    Public Class Line
        Inherits System.Windows.Forms.Control

        Public Property LineStyle As LineStyle = LineStyle.OneLine
        Public Property ShdowColor As Color = Color.White

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y As Integer = Me.Height \ 2 - 1
            Using pen As New Pen(Me.ForeColor)
                e.Graphics.DrawLine(pen, 0, y, Me.Width, y)
            End Using
            If Me.LineStyle = LineStyle.TwoLine Then
                Using pen As New Pen(Me.ShdowColor)
                    e.Graphics.DrawLine(pen, 0, y + 1, Me.Width, y + 1)
                End Using
            End If
        End Sub
    End Class
End Namespace
