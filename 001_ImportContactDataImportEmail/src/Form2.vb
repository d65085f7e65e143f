''' <summary>
''' Wizard page that takes frmBase's buttons, size and title prefix unchanged.
''' </summary>
Public Class Form2
	Inherits frmBase

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

End Class
