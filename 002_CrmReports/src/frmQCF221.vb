' Shows one person's photo from the database as a thumbnail and lets the user add, replace or
' delete it. On load, the person ID from the text box goes to the data-access object, whose
' dataset is bound to a currency manager; the current row's Photo bytes are then drawn into
' picPhoto. Browsing reads a chosen file into the shared ByteBuffer and previews it, and OK writes
' that buffer by insert or update. LoadPicture must run before anything that reads cm or dsQCF221.
Imports QCRMBase
Imports QCRMDBDAL
Public Class frmQCF221
    Inherits NonFormBase

#Region ""

    Public Sub New()
        MyBase.New()
        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the text boxes that LoadPicture reads on Load; the parameterless constructor leaves
    ''' them as the designer set them.
    ''' </summary>
    Public Sub New(ByVal currPersonID As String, ByVal currChnName As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        txPersonID.Text = currPersonID
        txChnName.Text = currChnName
    End Sub

#End Region

#Region "私有變數"
    Private _CurrPersonID As String = ""
    Private _CurrChnName As String = ""
    ''' <summary>
    ''' Tracks the current row of the QCF221 table; a Position below zero means the table has no
    ''' row, and each reader checks for that.
    ''' </summary>
    Private WithEvents cm As System.Windows.Forms.CurrencyManager
#End Region

#Region "私有方法"
    Private bmp As Bitmap
    Private ByteBuffer() As Byte

    Private objQCF221 As New QCRMDBDAL.QCF221
    Private dsQCF221 As QCRMDBDAL.dsQCF221
    ''' <summary>
    ''' Set by butBrowse_Click before the file dialog opens and reset by butCancel_Click; it decides
    ''' insert versus update in AutoUpDateImage.
    ''' </summary>
    Private CurrImageUpdate As ImageUpdate = ImageUpdate.ForEdit


    Public Enum ImageUpdate As Short
        ForAdd = 0
        ForEdit = 1
    End Enum

    Private Sub BrowDialog()

        Try
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                ByteBuffer = ReadFile(OpenFileDialog1.FileName)
                ShowIndicator1()
                ' Cancel is enabled first so that the parameterless overload then disables Delete
                ' while a browsed image is pending.
                ChangeButtonState(True)
                ChangeButtonState()
            End If
        Catch
            MsgBox("無法載入圖檔！！", MsgBoxStyle.Exclamation, "訊息")
        End Try

    End Sub

    ''' <summary>
    ''' Reads through the dialog's own stream rather than the name passed in, and fills the
    ''' ByteBuffer field as well as returning it.
    ''' </summary>
    Private Function ReadFile(ByVal myFileName As String) As Byte()

        Dim curFile As System.IO.Stream

        curFile = OpenFileDialog1.OpenFile
        If Not (curFile Is Nothing) Then
            Dim curFileSize As Long
            curFileSize = curFile.Length
            ' The upper bound is length minus one, so a 5000-byte file gives indexes 0 to 4999.
            ReDim ByteBuffer(curFileSize - 1)
            curFile.Read(ByteBuffer, 0, CInt(curFileSize))
            curFile.Close()

            Return ByteBuffer
        Else
            Return Nothing
        End If


    End Function

#End Region

#Region "活動控制項"

    Private Sub LoadPicture()

        objQCF221.PersonID = txPersonID.Text.Trim
        dsQCF221 = CType(objQCF221.CreateDataset(), QCRMDBDAL.dsQCF221)
        cm = CType(Me.BindingContext(dsQCF221, "QCF221"), CurrencyManager)
        GetImageFromDB()
        ChangeButtonState()

    End Sub

    ''' <summary>
    ''' Delete is enabled only when a picture is shown and no browsed change is pending, that is,
    ''' when Cancel is disabled.
    ''' </summary>
    Private Sub ChangeButtonState()

        If picPhoto.Image Is Nothing Then

            butDelete.Enabled = False
        Else
            butDelete.Enabled = Not butCancel.Enabled
        End If

    End Sub

    Private Sub ChangeButtonState(ByVal bEnabled As Boolean)

        butCancel.Enabled = bEnabled
        butOK.Enabled = bEnabled
        butBrowse.Enabled = Not (bEnabled)

    End Sub

    Private Sub GetImageFromDB()

        ByteBuffer = Nothing
        ' With an empty table, Position is -1, so the picture is cleared and ByteBuffer stays
        ' Nothing.
        If cm.Position >= 0 Then

            ByteBuffer = CType(dsQCF221.QCF221.Rows(cm.Position)("Photo"), Byte())
            ShowIndicator()

        Else

            picPhoto.Image = Nothing

        End If

    End Sub

    Private Sub ShowIndicator()

        If cm.Position < 0 Then Return
        ShowIndicator1()

    End Sub

    Private Sub ShowIndicator1()
        bmp = New Bitmap(New System.IO.MemoryStream(ByteBuffer))

        Dim x, y As Integer
        Dim newBmp As Bitmap
        Dim g As Graphics

        x = 0
        y = 0

        Dim intWidth As Integer
        Dim intHeight As Integer

        ' Each side is capped separately and the whole source is stretched into the result, so
        ' aspect is not kept: a 300x400 image becomes 104x120, and an 80x200 image becomes 80x120.
        intWidth = CInt(IIf(bmp.Width >= 104, 104, bmp.Width))
        intHeight = CInt(IIf(bmp.Height >= 120, 120, bmp.Height))

        newBmp = New Bitmap(intWidth, intHeight)

        g = Graphics.FromImage(newBmp)
        g.DrawImage(bmp, x, y, intWidth, intHeight)
        g.Dispose()

        picPhoto.Image = newBmp

    End Sub

    Private Sub AutoUpDateImage(Optional ByVal ShowMSG As Boolean = True)

        Try
            If CurrImageUpdate = ImageUpdate.ForAdd Then
                If objQCF221.InsertImage(txPersonID.Text.Trim, ByteBuffer) Then
                    If ShowMSG Then MessageBox.Show("相片儲存成功!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' When the form is shown as a dialog, setting DialogResult closes it.
                    DialogResult = DialogResult.OK
                Else
                    MessageBox.Show("相片儲存失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' The update path needs the binding made by LoadPicture.
                If cm Is Nothing Then
                    MessageBox.Show("相片更新失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    If objQCF221.UpdateImage(txPersonID.Text.Trim, ByteBuffer) Then
                        If ShowMSG Then MessageBox.Show("相片更新成功!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        DialogResult = DialogResult.OK
                    Else
                        MessageBox.Show("相片更新失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
            ' Redraws from ByteBuffer only when a row is current; after an insert into an empty
            ' table, the browsed preview stays.
            ShowIndicator()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "SaveImage", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

    Private Sub frmQCF221_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPicture()
    End Sub

    Private Sub butBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowse.Click

        If picPhoto.Image Is Nothing Then

            CurrImageUpdate = ImageUpdate.ForAdd

        Else

            CurrImageUpdate = ImageUpdate.ForEdit

        End If
        BrowDialog()

    End Sub

    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        If cm.Position < 0 Then Return

        If MessageBox.Show("確定要刪除此張相片? ", "訊息", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' The row is removed from the bound table first, so RemoveImage receives the dataset
            ' carrying that deletion; on success the form reloads from the database.
            cm.RemoveAt(cm.Position)
            If objQCF221.RemoveImage(dsQCF221) Then
                MessageBox.Show("相片刪除成功!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPicture()
            Else
                MessageBox.Show("相片刪除失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ShowIndicator()

        End If

    End Sub

    ''' <summary>
    ''' Discards the browsed bytes by reloading the stored photo and returns the buttons to browsing
    ''' mode.
    ''' </summary>
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        CurrImageUpdate = ImageUpdate.ForEdit
        ChangeButtonState(False)
        LoadPicture()
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        AutoUpDateImage(True)
    End Sub

End Class
