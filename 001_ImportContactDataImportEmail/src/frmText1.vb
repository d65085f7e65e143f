' Collects the source text file path and its field delimiter for one wizard step, and saves them
' in the shared SetInfo.List under "FilePath" and "QuoteText". On load, previously saved values
' are read back and the delimiter is matched to one of five radio buttons, the fifth taking a
' custom string. Next runs BeforeNext, which validates, writes both keys and only then moves on to
' frmText2. Prior goes back to frmChooseSource without saving.
Imports ImportBase

Public Class frmText1
    Private connectionString As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmText1_ClickPriorButton(ByVal sender As Object) Handles MyBase.ClickPriorButton
        ActionForm = GetType(frmChooseSource)
    End Sub

    Private Sub frmText1_ClickNextButton(ByVal sender As Object) Handles MyBase.ClickNextButton
        If BeforeNext() Then
            ActionForm = GetType(frmText2)
            Me.DialogResult = DialogResult.Yes
        Else
            ' None keeps the form open so the user can correct the reported field.
            Me.DialogResult = DialogResult.None
        End If
    End Sub

    Private Sub frmText1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' BeforeNext writes both keys in the same pass, so a saved path implies a saved delimiter.
        If Not (SetInfo.List.Contains("FilePath")) Then Exit Sub

        txtFileName.Text = SetInfo.List.Item("FilePath").ToString

        Dim strQuote As String
        strQuote = SetInfo.List.Item("QuoteText").ToString

        Select Case strQuote
            Case Chr(9)
                RadioButton1.Checked = True
            Case ";"
                RadioButton2.Checked = True
            Case ","
                RadioButton3.Checked = True
            Case " "
                RadioButton4.Checked = True
            ' Any other saved delimiter, for example "|", selects the custom option and shows the
            ' string in txtQuote.
            Case Else
                RadioButton5.Checked = True
                txtQuote.Text = strQuote
        End Select

    End Sub
    Private Function BeforeNext() As Boolean

        'Check the empty values of all fields
        If txtFileName.Text.Length = 0 Then
            MessageBox.Show("請輸入檔案名稱", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtFileName.Focus()
            Return False
        End If

        ' Only the custom option can leave the delimiter empty; the preset buttons always supply
        ' one.
        If RadioButton5.Checked = True Then
            If txtQuote.Text.Length = 0 Then
                MessageBox.Show("請輸入分隔符號", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtQuote.Focus()
                Return False
            End If
        End If

        If SetInfo.List.Contains("FilePath") = True Then
            SetInfo.List.Item("FilePath") = (txtFileName.Text)
        Else
            SetInfo.List.Add("FilePath", (txtFileName.Text))
        End If

        Dim strQuote As String

        ' These checks run in order, so if several buttons were checked, the last one would win.
        If RadioButton1.Checked = True Then strQuote = Chr(9)
        If RadioButton2.Checked = True Then strQuote = ";"
        If RadioButton3.Checked = True Then strQuote = ","
        If RadioButton4.Checked = True Then strQuote = " "
        If RadioButton5.Checked = True Then strQuote = txtQuote.Text

        If SetInfo.List.Contains("QuoteText") = True Then
            SetInfo.List.Item("QuoteText") = strQuote
        Else
            SetInfo.List.Add("QuoteText", strQuote)
        End If

        Return True

    End Function

    ''' <summary>
    ''' The typed path is replaced only when the dialog is confirmed with OK.
    ''' </summary>
    Private Sub MyXPButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyXPButton1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
