Module Program
    ''' <summary>
    ''' frmMain closes itself by setting DialogResult, which closes only a form shown modally.
    ''' </summary>
    Sub Main()
        Application.EnableVisualStyles()
        Dim main As New Global.ImportContactData.frmMain
        main.ShowDialog()
    End Sub
End Module
