' Adds two handlers to frmQCF220. Pressing F8 in any of six text boxes maps that box's Name to a
' form key (txRelationID to QCF100, on through txEduNo to QCF150) and passes the key to
' ToOpenForm, while other keys are ignored. The copy button copies txConnAddress into
' txHomeAddress and txPost1 into txPost2. It does this at once when txHomeAddress is blank after
' trimming, and otherwise only after a Yes answer to a ShowMessage prompt.
Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase

    Private Sub txRelationID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txRelationID.KeyDown, txCategoryNo1.KeyDown, txCategoryNo2.KeyDown, txEduNo.KeyDown, txLevelNo.KeyDown, txIndustryNo.KeyDown
        Dim sKey As String = ""

        Select Case e.KeyCode
            Case Keys.F8
                Select Case DirectCast(sender, TextBox).Name
                    Case "txRelationID" : sKey = "QCF100"
                    Case "txCategoryNo1" : sKey = "QCF110"
                    Case "txCategoryNo2" : sKey = "QCF120"
                    Case "txLevelNo" : sKey = "QCF130"
                    Case "txIndustryNo" : sKey = "QCF140"
                    Case "txEduNo" : sKey = "QCF150"
                End Select
                ToOpenForm(sKey)
        End Select
    End Sub

    Private Sub butCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCopy1.Click
        If txHomeAddress.Text.Trim = "" Then
            txHomeAddress.Text = txConnAddress.Text
            txPost2.Text = txPost1.Text
        Else
            If Me.ShowMessage("您確定要將戶籍地址同通訊地址?", MessageBoxIcon.Question, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                txHomeAddress.Text = txConnAddress.Text
                txPost2.Text = txPost1.Text
            End If
        End If
    End Sub
End Class
