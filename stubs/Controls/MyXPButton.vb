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

        Private Shared ReadOnly FormResult As Reflection.FieldInfo = GetType(Form).GetField("dialog_result", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        ''' <summary>
        ''' As a button does under .NET, the form holds this button's DialogResult while the Click
        ''' handlers run, which may set it back to None, and closes with what they leave there.
        ''' (Mono's button would close the form before its handlers run.)
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Dim form As Form = FindForm()
            Dim result As DialogResult = DialogResult
            If result = DialogResult.None OrElse form Is Nothing OrElse FormResult Is Nothing Then
                MyBase.OnClick(e)
                Return
            End If
            DialogResult = DialogResult.None
            FormResult.SetValue(form, result)
            Try
                MyBase.OnClick(e)
            Finally
                DialogResult = result
            End Try
            If Not form.IsDisposed AndAlso form.Visible Then form.DialogResult = CType(FormResult.GetValue(form), DialogResult)
        End Sub
    End Class

End Namespace
