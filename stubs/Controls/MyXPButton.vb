' Stand-in for the third-party MyXPButton control, which can't be had here: a plain
' Windows Forms button carrying the shape and style settings the designers assign.
Namespace Global.MyXPButton

    Public Class emunType
        Public Enum BtnShape
            Rectangle
            Ellipse
        End Enum

        Public Enum XPStyle
            [Default]
            Popup
            BackSolid
            OfficeXP
            UnEnabled
        End Enum
    End Class

    Public Class MyXPButton
        Inherits Button

        Public Property AdjustImageLocation As Point
        Public Property BtnShape As emunType.BtnShape = emunType.BtnShape.Rectangle

        Private _btnStyle As emunType.XPStyle = emunType.XPStyle.Default
        Public Property BtnStyle As emunType.XPStyle
            Get
                Return _btnStyle
            End Get
            Set(ByVal value As emunType.XPStyle)
                _btnStyle = value
                FlatStyle = If(value = emunType.XPStyle.Popup, FlatStyle.Popup, FlatStyle.Standard)
            End Set
        End Property
    End Class

End Namespace
