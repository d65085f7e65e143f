' Builds the QCF220 report form: it creates its data-access helpers, runs the designer setup, then
' restores the tree panel width and tree checkbox from saved settings.
Imports System.Windows.Forms
Imports System.Data
Imports QCRMDBDAL.QCF220
Imports QCRMDBDAL.Utility
Imports QCRMDBDAL.GetData
Imports QCRMPub.PubStaticFun
Imports QCRMPub.PubValue

Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase

#Region " 自動產生的程式碼 "

    Public Sub New()
        MyBase.New()

        objQCF220 = New QCRMDBDAL.QCF220
        objUtility = New QCRMDBDAL.Utility
        objGetData = New QCRMDBDAL.GetData
        _ReportName = ""

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()


        ' This runs after InitializeComponent because pnlTree exists only then; an empty setting
        ' gives width 200, otherwise the stored text becomes the width.
        Dim strPnlTreeWidth As String = GetSetting("pnlTreeWidth")
        pnlTree.Width = IIf(strPnlTreeWidth = "", 200, strPnlTreeWidth)
        ' The lowercase comparison makes "True" or "TRUE" check the box; any other text unchecks
        ' it.
        Me.chkOpenTree.Checked = IIf(Convert.ToString(GetSetting("OpenTree")).ToLower = "true", True, False)

    End Sub

    '窗體覆寫 Dispose 以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項

#End Region

End Class
