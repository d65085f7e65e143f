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

    Public Class UltraButton
        Inherits Button
        Public Property ButtonStyle As Infragistics.Win.UIElementButtonStyle
        Public Property ShowFocusRect As Boolean = True
        Public Property ShowOutline As Boolean = True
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
