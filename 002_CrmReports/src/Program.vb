Module Program
    ''' <summary>
    ''' The CRM starts with its MDI main form.
    ''' </summary>
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New frmMain)
    End Sub
End Module
