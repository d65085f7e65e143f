' Stand-in for the Infragistics button, check editor and label and the UIElement enums,
' which can't be had here: plain Windows Forms controls carrying the settings the designers assign.
Namespace Global.Infragistics.Win

    Public Enum UIElementButtonStyle
        [Default]
        Office2003Button
        WindowsXPCommandButton
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        None
        Dotted
        Etched
        Raised
    End Enum

End Namespace

Namespace Global.Infragistics.Win.Misc

    ''' <summary>
    ''' A button that draws its caption clipped to its face, as the Infragistics button does: Mono
    ''' leaves out a caption whose line is taller than the inside of the button, as the lines of
    ''' the designers' fonts are in 23 px high buttons.
    ''' </summary>
    Public Class UltraButton
        Inherits Button
        Private _painting As Boolean
        Public Property ButtonStyle As Infragistics.Win.UIElementButtonStyle
        Public Property ShowFocusRect As Boolean = True
        Public Property ShowOutline As Boolean = True

        Public Overrides Property Text As String
            Get
                Return If(_painting, "", MyBase.Text)
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            _painting = True
            MyBase.OnPaint(e)
            _painting = False
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        End Sub
    End Class

    Public Class UltraLabel
        Inherits Label
        Public Property BorderStyleInner As Infragistics.Win.UIElementBorderStyle
        Public Property BorderStyleOuter As Infragistics.Win.UIElementBorderStyle
        Public Property InnerBorderPadding As Size
    End Class

End Namespace

Namespace Global.Infragistics.Win.UltraWinEditors

    Public Class UltraCheckEditor
        Inherits CheckBox
        Public Property FlatMode As Boolean
    End Class

End Namespace
