Namespace Global.QCRMBase

    ''' <summary>
    ''' A small button beside a box, showing one sign. Mono draws no caption that does not fit the
    ''' button, so the sign keeps a small size whatever font the form gives it.
    ''' </summary>
    Public MustInherit Class ucSmallButton
        Inherits Button
        Private ReadOnly _ToolTip As New ToolTip

        Protected Sub New(ByVal Sign As String)
            Me.Text = Sign
            Me.Font = Control.DefaultFont
            Me.TabStop = False
        End Sub

        Public Overrides Property Font() As Font
            Get
                Return MyBase.Font
            End Get
            Set(ByVal Value As Font)
                MyBase.Font = New Font(Value.FontFamily, 6)
            End Set
        End Property

        Public WriteOnly Property Tooltip() As String
            Set(ByVal Value As String)
                _ToolTip.SetToolTip(Me, Value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The small button beside an ID box that looks up the next free number.
    ''' </summary>
    Public Class ucFindNo
        Inherits ucSmallButton

        Public Sub New()
            MyBase.New("…")
        End Sub
    End Class

    ''' <summary>
    ''' The small drop button beside a criterion box that opens a lookup list.
    ''' </summary>
    Public Class ucDropButton
        Inherits ucSmallButton

        Public Sub New()
            MyBase.New("▼")
        End Sub
    End Class

End Namespace
