' Shows and maintains scanned front and back card images for people, one record at a time, loaded
' from a dataset that QCF300 builds and navigated through a CurrencyManager. LoadPicture rebuilds
' the dataset and bindings, and each position change runs GetImageFromDB, which copies the row's
' image bytes into the front and back buffers that ShowIndicator1 and ShowIndicator2 turn into
' capped thumbnails. The CurrImageUpdate mode (browse, add or edit) is shared by the toolbar
' handler, SetToolbarState, the ID validation and the save path, so a mode change must be followed
' by SetToolbarState. Browsing for a file replaces one buffer, and saving passes both buffers and
' the notes to InsertImage or UpdateImage, then reloads.
Imports QCRMDBDAL
Imports Infragistics.Win.UltraWinTree
Imports System
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing
Imports System.Resources
Imports System.Windows.Forms
Imports System.IO

Public Class frmQCF300
    Inherits QCRMBase.NonFormBase

    ''' <summary>
    ''' Form mode: ForBrowse allows navigation, search, add, edit and delete; ForAdd and ForEdit
    ''' unlock the input controls and allow only Save and Cancel, plus navigation in ForEdit.
    ''' </summary>
    Public Enum ImageUpdate As Short
        ForBrowse = 0
        ForAdd = 1
        ForEdit = 2
    End Enum

#Region "宣告"
    ''' <summary>
    ''' Full-size bitmaps decoded from the buffers the last time each thumbnail was drawn.
    ''' </summary>
    Dim bmpFront, bmpBack As Bitmap
    ''' <summary>
    ''' Raw image bytes for the current card; these, not the PictureBox images, are what get saved
    ''' and what the view buttons open. ByteNull holds the default picture's bytes used for a new
    ''' card.
    ''' </summary>
    Private ByteBufferFront, ByteBufferBack, ByteNull As Byte()
    Dim objGetData As New GetData
    Dim objQCF300 As New QCF300
    Dim dsQCF300 As dsQCF300
    ''' <summary>
    ''' Drives SetToolbarState, validation and the choice between insert and update on save.
    ''' </summary>
    Dim CurrImageUpdate As ImageUpdate = ImageUpdate.ForBrowse
#End Region

    ''' <summary>
    ''' When set by the second constructor, LoadPicture limits the data to this person and opens an
    ''' add when no record exists.
    ''' </summary>
    Dim _CurrPersonID As String = ""
    ''' <summary>
    ''' Declared WithEvents, so each reassignment in LoadPicture moves the PositionChanged handler
    ''' to the new manager.
    ''' </summary>
    Private WithEvents cm As CurrencyManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Public Sub New(ByVal currPersonID As String)
        MyBase.New()

        InitializeComponent()

        _CurrPersonID = currPersonID
        ' Hides the first toolbar tool when the form is opened for a single person.
        ulToolbar.Tools(0).SharedProps.Visible = False
    End Sub

    Private Sub txPersonID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txPersonID.Validating
        ' IDs are only checked while adding or editing; in browse mode the bound value is left
        ' alone.
        If CurrImageUpdate = ImageUpdate.ForBrowse Then Exit Sub
        Dim txBox As TextBox = CType(sender, TextBox)
        Dim CurrRow As Integer = cm.Position
        Dim PersonName As String = ""
        Dim NewPersonID, OldPersonID As String
        NewPersonID = ""
        OldPersonID = ""
        ' IDs are compared and stored in upper case, so "a123" is accepted as "A123".
        NewPersonID = txBox.Text.ToUpper
        Select Case txBox.Name
            Case "txPersonID"
                ' An empty ID clears the name and lets focus leave; the save path rejects it
                ' later.
                If txPersonID.Text = "" Then
                    lblChnName.Text = ""
                    Exit Sub
                End If
                ' When editing, an ID equal to the row's stored ID (ignoring case) needs no lookup
                ' or duplicate check.
                If CurrImageUpdate <> ImageUpdate.ForAdd Then
                    If Not TypeOf dsQCF300.Tables("QCF300").Rows(CurrRow).Item("PersonID") Is DBNull Then
                        OldPersonID = dsQCF300.Tables("QCF300").Rows(CurrRow).Item("PersonID")
                        OldPersonID = OldPersonID.ToUpper
                    End If
                    If NewPersonID = OldPersonID Then
                        Exit Sub
                    End If
                End If

                If NewPersonID = OldPersonID Then
                    Exit Sub
                End If
                ' The person's name is looked up by ID; an empty result means the ID is unknown.
                PersonName = objGetData.GetDataValue(NewPersonID, "ChnName", "PersonID")
                If PersonName <> "" Then
                    ' A False result from CheckDuplicate is treated as "already has a card"; the
                    ' field is cleared and e.Cancel keeps focus in the box.
                    If Not objQCF300.CheckDuplicate(NewPersonID) Then
                        MessageBox.Show("人員編號輸入重覆!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txPersonID.Text = ""
                        e.Cancel = True
                        Exit Sub
                    Else
                        txPersonID.Text = NewPersonID
                        lblChnName.Text = PersonName
                    End If
                Else
                    MessageBox.Show("無此人員編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txPersonID.Text = ""
                    e.Cancel = True
                    Exit Sub
                End If
        End Select

    End Sub

    Private Sub butExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Starts a new card: images are reset to the default picture bytes, so a card saved without
    ''' browsing stores those bytes on both sides.
    ''' </summary>
    Private Sub RunAddNew()
        CurrImageUpdate = ImageUpdate.ForAdd
        SetToolbarState()
        ByteBufferFront = ByteNull
        ByteBufferBack = ByteNull
        picBack.Image = Nothing
        picFront.Image = Nothing

        txPersonID.Text = ""
        lblChnName.Text = ""
        txNotes.Text = ""
    End Sub
    Private Sub ulToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles ulToolbar.ToolClick
        Dim dlg As frmQCF300Query
        Select Case e.Tool.Key
            Case "AddNew"
                RunAddNew()
            Case "Edit"
                ' Editing keeps the current row and its buffers; only the controls and toolbar
                ' change.
                CurrImageUpdate = ImageUpdate.ForEdit
                SetToolbarState()
            Case "Delete"
                If cm.Position < 0 Then
                    Exit Sub
                Else
                    If MessageBox.Show("確定要刪除此筆名片記錄? ", "訊息", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The row is removed through the currency manager before RemoveImage
                        ' receives the dataset, so the dataset already carries the deletion; on
                        ' success the data is reloaded.
                        cm.RemoveAt(cm.Position)
                        If objQCF300.RemoveImage(dsQCF300) Then
                            MessageBox.Show("刪除成功!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            LoadPicture()
                        Else
                            MessageBox.Show("刪除失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        ShowIndicator()
                    End If
                End If
            Case "Cancel"
                ' Cancel discards unsaved input by reloading from the data source, which also
                ' restores the image buffers.
                LoadPicture()
                CurrImageUpdate = ImageUpdate.ForBrowse
                SetToolbarState()
            Case "Save"
                ' SetToolbarState runs here as well because a failed save leaves the form in add
                ' or edit mode.
                AutoUpDateImage(True)
                SetToolbarState()
            Case "MoveFirst"
                cm.Position = 0
                SetToolbarState()
            Case "MovePrevious"
                If cm.Position = 0 Then Exit Sub
                cm.Position -= 1
                SetToolbarState()
            Case "MoveNext"
                If cm.Position = cm.Count Then Exit Sub
                cm.Position += 1
                SetToolbarState()
            Case "MoveLast"
                cm.Position = cm.Count
                SetToolbarState()
            ' Search criteria are copied only on OK, but the data reloads either way, keeping the
            ' earlier criteria after a cancel.
            Case "Search"
                dlg = New frmQCF300Query
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    objQCF300.BegID = dlg.BegID
                    objQCF300.EndID = dlg.EndID
                    objQCF300.PersonName = dlg.PersonName
                End If
                dlg.Dispose()
                LoadPicture()
            Case "Refresh"
                LoadPicture()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Works out each tool's enabled state from the mode and current position, then applies them
    ''' all; for example, in browse mode on the last of 5 rows (Position 4, Count 5) MoveFirst and
    ''' MovePrevious are on and MoveNext and MoveLast are off.
    ''' </summary>
    Private Sub SetToolbarState()

        Dim Add As Boolean = False
        Dim Edit As Boolean = False
        Dim Delete As Boolean = False
        Dim Cancel As Boolean = False
        Dim Save As Boolean = False
        Dim Refresh As Boolean = False
        Dim Search As Boolean = False
        Dim MoveFirst As Boolean = False
        Dim MovePrevious As Boolean = False
        Dim MoveNext As Boolean = False
        Dim MoveLast As Boolean = False
        Dim Txtbox As Boolean = False
        Select Case CurrImageUpdate
            Case ImageUpdate.ForAdd
                Cancel = True
                Save = True
                Txtbox = True
            Case ImageUpdate.ForEdit
                Cancel = True
                Save = True
                MoveFirst = cm.Position <> 0
                MovePrevious = cm.Position <> 0
                MoveNext = cm.Position < cm.Count - 1
                MoveLast = cm.Position < cm.Count - 1
                Txtbox = True
            Case Else
                Refresh = True
                Search = True
                Add = True
                ' With no manager or no current row, only Refresh, Search and AddNew stay enabled.
                If cm Is Nothing OrElse cm.Position = -1 Then
                    Edit = False
                    Delete = False
                Else
                    MoveFirst = cm.Position <> 0
                    MovePrevious = cm.Position <> 0
                    MoveNext = cm.Position < cm.Count - 1
                    MoveLast = cm.Position < cm.Count - 1
                    Edit = True
                    Delete = True
                End If
        End Select

        With ulToolbar
            .Tools("Search").SharedProps.Enabled = Search
            .Tools("Refresh").SharedProps.Enabled = Refresh
            .Tools("MoveFirst").SharedProps.Enabled = MoveFirst
            .Tools("MovePrevious").SharedProps.Enabled = MovePrevious
            .Tools("MoveNext").SharedProps.Enabled = MoveNext
            .Tools("MoveLast").SharedProps.Enabled = MoveLast
            .Tools("AddNew").SharedProps.Enabled = Add
            .Tools("Edit").SharedProps.Enabled = Edit
            .Tools("Delete").SharedProps.Enabled = Delete
            .Tools("Cancel").SharedProps.Enabled = Cancel
            .Tools("Save").SharedProps.Enabled = Save
        End With
        butBrowse.Enabled = Txtbox
        butBrowse1.Enabled = Txtbox
        txPersonID.Enabled = Txtbox
        txNotes.Enabled = Txtbox
        ' The view buttons are only switched on here, when a thumbnail is present.
        If picFront.Image IsNot Nothing Then butLook.Enabled = True
        If picBack.Image IsNot Nothing Then butLook1.Enabled = True
    End Sub
    ''' <summary>
    ''' ByteNull is filled from PictureBox1's image before LoadPicture, which may already start a
    ''' new card.
    ''' </summary>
    Private Sub frmQCF300_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default picture is turned back into encoded bytes in its original format so it can
        ' be saved like any loaded file.
        Dim bmp As Image = PictureBox1.Image
        Dim ms As New System.IO.MemoryStream
        bmp.Save(ms, bmp.RawFormat)
        ByteNull = ms.GetBuffer
        ms.Close()
        LoadPicture()
    End Sub

    Private Sub butLook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butLook.Click
        If picFront.Image Is Nothing Then
            MessageBox.Show("無名片可查看!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The viewer gets a bitmap decoded from the full buffer rather than the capped
            ' thumbnail, so it shows the image at its real size.
            Dim bmp As New Bitmap(New MemoryStream(ByteBufferFront))
            Dim dlg As New frmQCF301
            dlg.LoadPic(bmp)
            dlg.ShowDialog()
            dlg.Dispose()
            bmp.Dispose()
        End If
    End Sub

    Private Sub butLook1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butLook1.Click

        If picBack.Image Is Nothing Then
            MessageBox.Show("無名片可查看!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim bmp As New Bitmap(New MemoryStream(ByteBufferBack))
            Dim dlg As New frmQCF301
            dlg.LoadPic(bmp)
            dlg.ShowDialog()
            dlg.Dispose()
            bmp.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The combo is bound to the QCF220 table of the same dataset; choosing an entry copies its ID
    ''' and name into the input fields.
    ''' </summary>
    Private Sub PersonIdCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PersonIdCombo.SelectionChangeCommitted
        txPersonID.Text = PersonIdCombo.SelectedValue
        lblChnName.Text = PersonIdCombo.Text
    End Sub

    Private Sub butBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowse.Click
        BrowDialog()
    End Sub

    Private Sub butBrowse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowse1.Click
        BrowDialog()
    End Sub
    ''' <summary>
    ''' Which buffer is replaced depends on the selected tab: "Back" updates the back image, any
    ''' other tab the front. Read or decode errors for the chosen file are caught and reported.
    ''' </summary>
    Private Sub BrowDialog()
        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                If ucTab.SelectedTab.Key = "Back" Then
                    ByteBufferBack = ReadFile(OpenFileDialog1.FileName)
                    ShowIndicator2()
                Else
                    ByteBufferFront = ReadFile(OpenFileDialog1.FileName)
                    ShowIndicator1()

                End If

            End If
        Catch
            MsgBox("無法載入圖檔！！", MsgBoxStyle.Exclamation, "訊息")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds everything from the data source: new dataset, new currency manager, fresh bindings,
    ''' image buffers for the current row and toolbar state. Bindings are cleared first because
    ''' adding a second binding for the same property fails.
    ''' </summary>
    Private Sub LoadPicture()
        If _CurrPersonID <> "" Then objQCF300.PersonID = _CurrPersonID
        dsQCF300 = objQCF300.CreateDataset

        cm = BindingContext(dsQCF300, "QCF300")
        txPersonID.DataBindings.Clear()
        txPersonID.DataBindings.Add("Text", dsQCF300, "QCF300.PersonID")
        lblChnName.DataBindings.Clear()
        lblChnName.DataBindings.Add("Text", dsQCF300, "QCF300.ChnName")
        txNotes.DataBindings.Clear()
        txNotes.DataBindings.Add("Text", dsQCF300, "QCF300.Notes")
        picFront.DataBindings.Clear()
        picFront.DataBindings.Add("Text", dsQCF300, "QCF300.FrontImage")
        picBack.DataBindings.Clear()
        picBack.DataBindings.Add("Text", dsQCF300, "QCF300.BackImage")
        '==== for ComboBox
        PersonIdCombo.DataSource = dsQCF300
        PersonIdCombo.DisplayMember = "QCF220.ChnName"
        PersonIdCombo.ValueMember = "QCF220.PersonID"

        ' Called directly because replacing the dataset is not relied on to raise PositionChanged.
        GetImageFromDB()

        SetToolbarState()

        ' For a person who has no card yet, the form switches straight to add mode with the ID and
        ' name filled in.
        If _CurrPersonID <> "" AndAlso cm.Count = 0 Then
            RunAddNew()
            txPersonID.Text = _CurrPersonID
            lblChnName.Text = objGetData.GetDataValue(_CurrPersonID, "ChnName", "PersonID")
            txPersonID.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Buffers and pictures are cleared first so a row with null image columns shows no picture
    ''' instead of the previous row's.
    ''' </summary>
    Private Sub GetImageFromDB()
        ByteBufferFront = Nothing
        ByteBufferBack = Nothing
        picFront.Image = Nothing
        picBack.Image = Nothing

        If cm.Position >= 0 Then
            ' Image columns hold the encoded file bytes; DBNull means that side has no image.
            If Not TypeOf dsQCF300.QCF300.Rows(cm.Position)("FrontImage") Is DBNull Then ByteBufferFront = dsQCF300.QCF300.Rows(cm.Position)("FrontImage")
            If Not TypeOf dsQCF300.QCF300.Rows(cm.Position)("BackImage") Is DBNull Then ByteBufferBack = dsQCF300.QCF300.Rows(cm.Position)("BackImage")

            ShowIndicator()
        Else
            picFront.Image = Nothing
            picBack.Image = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Draws both thumbnails for the current row; with no current row nothing is drawn.
    ''' </summary>
    Private Sub ShowIndicator()
        If cm.Position < 0 Then
            Exit Sub
        Else
            ShowIndicator1()
            ShowIndicator2()
        End If
    End Sub
    ''' <summary>
    ''' Draws the front thumbnail: the whole image is scaled into a box whose width is capped at 355
    ''' and height at 217, so 800x500 becomes 355x217, 300x200 stays 300x200, and 800x100 becomes
    ''' 355x100, which can change the aspect ratio.
    ''' </summary>
    Private Sub ShowIndicator1()
        If ByteBufferFront Is Nothing Then
            Exit Sub
        End If
        bmpFront = New Bitmap(New MemoryStream(ByteBufferFront))

        Dim modifyBmp As Bitmap
        Dim g As Graphics
        Dim intDestWidth, intDestHeight As Integer
        Dim intDx, intDy As Integer

        intDx = 0
        intDy = 0
        intDestWidth = CInt(IIf(bmpFront.Width >= 355, 355, bmpFront.Width))
        intDestHeight = CInt(IIf(bmpFront.Height >= 217, 217, bmpFront.Height))

        modifyBmp = New Bitmap(intDestWidth, intDestHeight)
        g = Graphics.FromImage(modifyBmp)
        g.DrawImage(bmpFront, intDx, intDy, _
                    intDestWidth, _
                    intDestHeight)
        g.Dispose()

        picFront.Image = modifyBmp

    End Sub
    ''' <summary>
    ''' Same as ShowIndicator1 but for the back buffer and picBack.
    ''' </summary>
    Private Sub ShowIndicator2()
        If ByteBufferBack Is Nothing Then
            Exit Sub
        End If
        bmpBack = New Bitmap(New MemoryStream(ByteBufferBack))

        Dim modifyBmp As Bitmap
        Dim g As Graphics
        Dim intDestWidth, intDestHeight As Integer
        Dim intDx, intDy As Integer

        intDx = 0
        intDy = 0
        intDestWidth = CInt(IIf(bmpBack.Width >= 355, 355, bmpBack.Width))
        intDestHeight = CInt(IIf(bmpBack.Height >= 217, 217, bmpBack.Height))

        modifyBmp = New Bitmap(intDestWidth, intDestHeight)
        g = Graphics.FromImage(modifyBmp)
        g.DrawImage(bmpBack, intDx, intDy, _
                    intDestWidth, _
                    intDestHeight)
        g.Dispose()

        picBack.Image = modifyBmp

    End Sub
    ''' <summary>
    ''' Reads the file chosen in OpenFileDialog1 into an array sized to the stream length; a
    ''' 4,096-byte file gives bounds 0 to 4095. The tab decides whether the front or back buffer is
    ''' filled, and that array is also returned.
    ''' </summary>
    Private Function ReadFile(ByVal myFileName As String) As Byte()
        Dim fs As System.IO.Stream

        fs = OpenFileDialog1.OpenFile()

        If fs IsNot Nothing Then
            Dim FileSize As Long = fs.Length
            If ucTab.SelectedTab.Key = "Back" Then
                ReDim ByteBufferBack(FileSize - 1)
                fs.Read(ByteBufferBack, 0, FileSize)
                ReadFile = ByteBufferBack
            Else
                ReDim ByteBufferFront(FileSize - 1)
                fs.Read(ByteBufferFront, 0, FileSize)
                ReadFile = ByteBufferFront
            End If
            fs.Close()
        End If
    End Function

    ''' <summary>
    ''' Saves the current card; an empty or blank ID stops the save before any database call.
    ''' </summary>
    Private Sub AutoUpDateImage(Optional ByVal ShowMSG As Boolean = True)
        If txPersonID.Text.Trim = "" Then
            MessageBox.Show("請輸入人員編號!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' Add mode inserts a new record, reloads, and moves to the end of the list.
            If CurrImageUpdate = ImageUpdate.ForAdd Then
                If objQCF300.InsertImage(txPersonID.Text.Trim, ByteBufferFront, ByteBufferBack, txNotes.Text) Then
                    If ShowMSG Then
                        MessageBox.Show("名片儲存成功!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    CurrImageUpdate = ImageUpdate.ForBrowse
                    LoadPicture()
                    cm.Position = cm.Count
                Else
                    MessageBox.Show("名片儲存失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                If cm Is Nothing Then
                    MessageBox.Show("名片更新失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    If objQCF300.UpdateImage(txPersonID.Text.Trim, ByteBufferFront, ByteBufferBack, txNotes.Text) Then
                        ' After an update the position is remembered and restored, since
                        ' LoadPicture builds a new dataset and currency manager.
                        Dim intPosition As Integer = cm.Position
                        If ShowMSG Then
                            MessageBox.Show("名片更新成功!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        CurrImageUpdate = ImageUpdate.ForBrowse
                        LoadPicture()
                        cm.Position = intPosition
                    Else
                        MessageBox.Show("名片更新失敗!!", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
            ' Redraws thumbnails for whatever row is current after the reload, or for the unsaved
            ' buffers if the save failed.
            ShowIndicator()
        Catch exp As Exception
            MessageBox.Show(exp.Message & vbCrLf & _
            "SaveImage", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Each move between records reloads that record's image bytes and thumbnails.
    ''' </summary>
    Private Sub cm_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cm.PositionChanged
        GetImageFromDB()
    End Sub

End Class
