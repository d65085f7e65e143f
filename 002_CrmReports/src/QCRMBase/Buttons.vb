Namespace Global.QCRMBase

    ''' <summary>
    ''' The small button beside an ID box that looks up the next free number.
    ''' </summary>
    Public Class ucFindNo
        Inherits Button
        Private ReadOnly _ToolTip As New ToolTip

        Public Sub New()
            Me.Text = "…"
            Me.TabStop = False
        End Sub

        Public WriteOnly Property Tooltip() As String
            Set(ByVal Value As String)
                _ToolTip.SetToolTip(Me, Value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The small drop button beside a criterion box that opens a lookup list.
    ''' </summary>
    Public Class ucDropButton
        Inherits Button
        Private ReadOnly _ToolTip As New ToolTip

        Public Sub New()
            Me.Text = "▼"
            Me.Font = New Font(Me.Font.FontFamily, 6)
            Me.TabStop = False
        End Sub

        Public WriteOnly Property Tooltip() As String
            Set(ByVal Value As String)
                _ToolTip.SetToolTip(Me, Value)
            End Set
        End Property
    End Class

End Namespace
