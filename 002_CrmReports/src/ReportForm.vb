' Shows a Crystal Reports preview whose report and data are chosen by the dialog form that opened
' this window. On load, the dialog's short class name selects a report name. ReportQCF220 or
' ReportInteraction then builds a DataSet from that dialog's filter properties. The matching .rpt
' file is loaded from GetReportPath, bound to the data and shown in the CRV viewer. The dialog is
' kept in dialogForm by the first constructor; the parameterless constructor leaves it unset, so
' loading then ends in the error message box.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports QCRMDBDAL
Imports QCRMBase
Imports QCRMPub

Partial Public Class ReportForm
    Inherits ReportFormBase
    ''' <summary>
    ''' Dialog that picks the report and supplies its filters; every cast below assumes it is the
    ''' type matched in ReportForm_Load.
    ''' </summary>
    Private dialogForm As Form

    ''' <summary>
    ''' Use this constructor when the form will be shown, since ReportForm_Load reads dialogForm.
    ''' </summary>
    Sub New(ByRef currForm As Form)
        MyBase.New()
        InitializeComponent()
        dialogForm = currForm
    End Sub
    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub ReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim reportDataset As DataSet
        Dim crReportDocument As New ReportDocument()
        Cursor = Cursors.WaitCursor
        Try
            Dim strTempString As String
            Dim nTemp As Integer
            Dim strReportName As String

            ' Keeps only the text after the last dot, e.g. "Ns.frmQCF222Dlg" gives "frmQCF222Dlg";
            ' with no dot LastIndexOf returns -1 and Substring(0) keeps the whole name.
            strTempString = dialogForm.GetType.ToString
            nTemp = strTempString.LastIndexOf(".")
            strTempString = strTempString.Substring(nTemp + 1)

            ' A dialog type not listed here leaves strReportName and reportDataset unset before
            ' the report is loaded.
            Select Case strTempString
                Case "frmQCF220"
                    ' frmQCF220 names its own report; ReportInteraction handles QCF241B, QCF262
                    ' and QCF272 and returns Nothing for any other name.
                    strReportName = CType(dialogForm, frmQCF220).ReportName
                    reportDataset = ReportInteraction(strReportName)
                Case "frmQCF220Dlg"
                    strReportName = "QCF220"
                    ' The data is always built with the "QCF220" filter set; ReportType then only
                    ' picks the layout: 0 gives QCF220P, 1 gives QCF220, 2 gives QCF2202, and any
                    ' other value keeps QCF220.
                    reportDataset = ReportQCF220(strReportName)
                    Select Case CType(dialogForm, frmQCF220Dlg).ReportType
                        Case 0
                            strReportName = "QCF220P"
                        Case 1
                            strReportName = "QCF220"
                        Case 2
                            strReportName = "QCF2202"
                    End Select
                Case "frmQCF222Dlg"
                    strReportName = "QCF222"
                    reportDataset = ReportQCF220(strReportName)
                Case "frmQCF223Dlg"
                    strReportName = "QCF223"
                    reportDataset = ReportQCF220(strReportName)
                Case "frmQCF224Dlg"
                    strReportName = "QCF224"
                    reportDataset = ReportQCF220(strReportName)
                Case "frmQCF225Dlg"
                    strReportName = "QCF225"
                    reportDataset = ReportQCF220(strReportName)
                Case "frmQCF226Dlg"
                    strReportName = "QCF226"
                    reportDataset = ReportQCF220(strReportName)

                Case "frmQCF227Dlg"
                    strReportName = "QCF227"
                    reportDataset = ReportQCF220(strReportName)
            End Select
            ' The report name doubles as the .rpt file name, so a new case needs a matching file
            ' under GetReportPath.
            crReportDocument.Load(GetReportPath + strReportName + ".rpt")
            crReportDocument.SetDataSource(reportDataset)
            ' Title is the report-preview label followed by the calling dialog's caption.
            Me.Text = "報表預覽 - " + dialogForm.Text
            Me.CRV.ReportSource = crReportDocument
            Me.CRV.Zoom(1)

        Catch ex As Exception
            MessageBox.Show(Err.ToString + ControlChars.NewLine + ex.Message, _
            "報表準備錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached after both success and a caught error, so the wait cursor is always cleared.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One QCF220 object serves every QCF22x dialog; each case copies only the filters that dialog
    ''' exposes, and the same name is passed on to CreateDataSet_RPT. An unmatched name sets no
    ''' filters at all.
    ''' </summary>
    Private Function ReportQCF220(ByVal strReportName As String) As DataSet
        Dim m_QCF220 As QCF220 = New QCF220
        Select Case strReportName
            Case "QCF220"
                With m_QCF220
                    ' The cast must match the dialog matched in ReportForm_Load; a mismatch throws
                    ' and is caught there.
                    .BegID = CType(dialogForm, frmQCF220Dlg).BegID
                    .EndID = CType(dialogForm, frmQCF220Dlg).EndID
                    .PersonName = CType(dialogForm, frmQCF220Dlg).PersonName
                    .CategoryNo1 = CType(dialogForm, frmQCF220Dlg).CategoryNo1
                    .CategoryNo2 = CType(dialogForm, frmQCF220Dlg).CategoryNo2
                    .RelationID = CType(dialogForm, frmQCF220Dlg).RelationID
                    .LevelNo = CType(dialogForm, frmQCF220Dlg).LevelNo
                End With

            ' QCF222 passes no category or level filters.
            Case "QCF222"
                With m_QCF220
                    .BegID = CType(dialogForm, frmQCF222Dlg).BegID
                    .EndID = CType(dialogForm, frmQCF222Dlg).EndID
                    .PersonName = CType(dialogForm, frmQCF222Dlg).PersonName
                    .RelationID = CType(dialogForm, frmQCF222Dlg).RelationID
                End With
            Case "QCF223"
                With m_QCF220
                    .BegID = CType(dialogForm, frmQCF223Dlg).BegID
                    .EndID = CType(dialogForm, frmQCF223Dlg).EndID
                    .PersonName = CType(dialogForm, frmQCF223Dlg).PersonName
                    .CategoryNo1 = CType(dialogForm, frmQCF223Dlg).CategoryNo1
                    .CategoryNo2 = CType(dialogForm, frmQCF223Dlg).CategoryNo2
                    .RelationID = CType(dialogForm, frmQCF223Dlg).RelationID
                    .LevelNo = CType(dialogForm, frmQCF223Dlg).LevelNo
                End With
            Case "QCF224"
                With m_QCF220
                    .BegID = CType(dialogForm, frmQCF224Dlg).BegID
                    .EndID = CType(dialogForm, frmQCF224Dlg).EndID
                    .PersonName = CType(dialogForm, frmQCF224Dlg).PersonName
                    .CategoryNo1 = CType(dialogForm, frmQCF224Dlg).CategoryNo1
                    .CategoryNo2 = CType(dialogForm, frmQCF224Dlg).CategoryNo2
                    .RelationID = CType(dialogForm, frmQCF224Dlg).RelationID
                    .LevelNo = CType(dialogForm, frmQCF224Dlg).LevelNo
                    ' Only QCF224 adds the industry filter.
                    .IndustryName = CType(dialogForm, frmQCF224Dlg).IndustryName
                End With
            Case "QCF225"
                With m_QCF220
                    .BegID = CType(dialogForm, frmQCF225Dlg).BegID
                    .EndID = CType(dialogForm, frmQCF225Dlg).EndID
                    .PersonName = CType(dialogForm, frmQCF225Dlg).PersonName
                    .CategoryNo1 = CType(dialogForm, frmQCF225Dlg).CategoryNo1
                    .CategoryNo2 = CType(dialogForm, frmQCF225Dlg).CategoryNo2
                    .RelationID = CType(dialogForm, frmQCF225Dlg).RelationID
                    .LevelNo = CType(dialogForm, frmQCF225Dlg).LevelNo
                End With

            ' QCF226 filters by a date range instead of categories and level.
            Case "QCF226"
                With m_QCF220
                    .BegID = CType(dialogForm, frmQCF226Dlg).BegID
                    .EndID = CType(dialogForm, frmQCF226Dlg).EndID
                    .PersonName = CType(dialogForm, frmQCF226Dlg).PersonName
                    .BegDate = CType(dialogForm, frmQCF226Dlg).BegDate
                    .EndDate = CType(dialogForm, frmQCF226Dlg).EndDate
                End With
            Case "QCF227"
                With m_QCF220
                    .BegID = CType(dialogForm, frmQCF227Dlg).BegID
                    .EndID = CType(dialogForm, frmQCF227Dlg).EndID
                    .PersonName = CType(dialogForm, frmQCF227Dlg).PersonName
                    ' QCF227 adds the education filter.
                    .EduName = CType(dialogForm, frmQCF227Dlg).EduName
                End With
        End Select
        Return m_QCF220.CreateDataSet_RPT(strReportName)
    End Function

    ''' <summary>
    ''' Builds the data for reports opened from frmQCF220, creating a different data object for each
    ''' name, each filtered only by that form's PersonName; an unknown name returns Nothing, which
    ''' is then passed to SetDataSource.
    ''' </summary>
    Private Function ReportInteraction(ByVal strReportName As String) As DataSet
        Dim m_QCF240 As QCF240
        Dim m_QCF260 As QCF260
        Dim m_QCF270 As QCF270

        Select Case strReportName
            Case "QCF241B"
                m_QCF240 = New QCF240
                m_QCF240.PersonName = CType(dialogForm, frmQCF220).PersonName
                Return m_QCF240.CreateDataSet_RPT(strReportName)
            Case "QCF262"
                m_QCF260 = New QCF260
                m_QCF260.PersonName = CType(dialogForm, frmQCF220).PersonName
                Return m_QCF260.CreateDataSet_RPT(strReportName)
            Case "QCF272"
                m_QCF270 = New QCF270
                m_QCF270.PersonName = CType(dialogForm, frmQCF220).PersonName
                Return m_QCF270.CreateDataSet_RPT(strReportName)
        End Select
        Return Nothing
    End Function

End Class
