Namespace Global.QCRMBase

    ''' <summary>
    ''' The data-maintenance form: a toolbar over the action modes. The form loads its data set in
    ''' RunLoadData and hands it over through InitDataAccessObject; the toolbar then adds, edits,
    ''' deletes, saves, cancels and moves through the binding manager of that table, calling the
    ''' form's hooks, and saves through the form's IDAL object.
    ''' </summary>
    Public Class frmBase
        Inherits Form
        Implements IMessageFilter

        Private WithEvents tbrAction As New ToolStrip
        Private WithEvents bmBase As BindingManagerBase
        Private _CurrActionMode As FormActionMode = FormActionMode.NoData
        Private dsBase As DataSet
        Private strTableName As String
        Private objDAL As QBOSSIDAL.IDAL
        Private blnActivatedByParent As Boolean
        Private WithEvents dtBase As DataTable
        Private blnWriting As Boolean
        Private ctlTyping As Control
        Private blnRowWritten As Boolean
        Public Sub New()
            tbrAction.GripStyle = ToolStripGripStyle.Hidden
            tbrAction.AutoSize = False
            tbrAction.Height = 29
            tbrAction.Dock = DockStyle.Top
            For Each strButton As String In New String() {"Query:查詢", "Add:新增", "Edit:修改", "Delete:刪除", "Save:儲存", "Cancel:取消", _
                                                          "First:首筆", "Previous:上筆", "Next:下筆", "Last:末筆", "Print:列印", "Exit:離開"}
                Dim tbButton As New ToolStripButton(strButton.Split(":"c)(1))
                tbButton.Name = strButton.Split(":"c)(0)
                tbrAction.Items.Add(tbButton)
            Next
            Me.Controls.Add(tbrAction)
            Me.BindingContext = New FormBindingContext
            ' The forms are laid out in pixels for their design font; Mono's default font would
            ' rescale them through AutoScaleBaseSize.
            Me.AutoScale = False
        End Sub

        ''' <summary>
        ''' The form's binding context, where a list control bound to a table of a data set shares
        ''' the binding manager of that data set and table.
        ''' </summary>
        Private Class FormBindingContext
            Inherits BindingContext

            Friend Function Share(ByVal ds As DataSet, ByVal TableName As String) As DataTable
                If Not Contains(ds.Tables(TableName)) Then AddCore(ds.Tables(TableName), Me(ds, TableName))
                Return ds.Tables(TableName)
            End Function
        End Class

        ''' <summary>
        ''' Every combo box of the form, now and whenever it is given its members, is bound as
        ''' BindListControl does.
        ''' </summary>
        Private Sub HookListControls(ByVal Container As Control)
            For Each ctl As Control In Container.Controls
                If TypeOf ctl Is ComboBox Then
                    AddHandler CType(ctl, ComboBox).ValueMemberChanged, AddressOf BindListControl
                    BindListControl(ctl, EventArgs.Empty)
                End If
                HookListControls(ctl)
            Next
        End Sub

        ''' <summary>
        ''' Binds a combo box given a data set and "table.column" members to the table itself, as
        ''' Mono's list controls take no table from the members (they list the table names); the
        ''' table keeps the binding manager of the data set and table, so picking in the form's
        ''' own table still moves the form.
        ''' </summary>
        Private Sub BindListControl(ByVal sender As Object, ByVal e As EventArgs)
            Dim cbo As ComboBox = CType(sender, ComboBox)
            Dim ds As DataSet = TryCast(cbo.DataSource, DataSet)
            If ds Is Nothing OrElse Not cbo.ValueMember.Contains(".") Then Exit Sub
            Dim strTable As String = cbo.ValueMember.Split("."c)(0)
            Dim strDisplay As String = If(cbo.DisplayMember = "", cbo.ValueMember, cbo.DisplayMember)
            Dim strValue As String = cbo.ValueMember.Split("."c)(1)
            cbo.DataSource = Nothing
            cbo.DisplayMember = strDisplay.Substring(strDisplay.IndexOf(".") + 1)
            cbo.ValueMember = strValue
            cbo.DataSource = CType(Me.BindingContext, FormBindingContext).Share(ds, strTable)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            FitLabels(Me)
            HookListControls(Me)
            Application.AddMessageFilter(Me)
            RunLoadData()
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            Application.RemoveMessageFilter(Me)
            MyBase.OnFormClosed(e)
        End Sub

        ''' <summary>
        ''' Mono checks the box being left twice for one click on a text box: as the text box takes
        ''' the focus, and again as it handles the press, which runs a refusing check a second time
        ''' on what the first left in the box. The click moves the focus here once; a refused press
        ''' goes no further, and the refused box takes back the focus that its message took.
        ''' </summary>
        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Dim ctl As Control = Control.FromHandle(m.HWnd)
            If m.Msg <> &H201 OrElse ctl Is Nothing OrElse ctl.GetType() IsNot GetType(TextBox) OrElse ctl.Focused OrElse ctl.FindForm() IsNot Me Then Return False
            If ctl.Focus() Then Return False
            If ActiveControl IsNot Nothing Then ActiveControl.Focus()
            Return True
        End Function

        ''' <summary>
        ''' Mono draws no text in a label lower than one line of it, and Chinese glyphs come from a
        ''' taller fallback font, so such labels grow to one line.
        ''' </summary>
        Private Sub FitLabels(ByVal Container As Control)
            For Each ctl As Control In Container.Controls
                If TypeOf ctl Is Label Then ctl.Height = Math.Max(ctl.Height, TextRenderer.MeasureText("國", ctl.Font).Height)
                FitLabels(ctl)
            Next
        End Sub

        ''' <summary>
        ''' A child of the MDI main form is activated when the main form makes it the active child:
        ''' Mono raises Activated for an MDI child only when it is first shown, not when the user
        ''' comes back to it.
        ''' </summary>
        Protected Overrides Sub OnActivated(ByVal e As EventArgs)
            If Me.MdiParent Is Nothing OrElse blnActivatedByParent Then MyBase.OnActivated(e)
        End Sub

        Friend Sub ActivateAsMdiChild()
            blnActivatedByParent = True
            OnActivated(EventArgs.Empty)
            blnActivatedByParent = False
        End Sub

#Region "Hooks of the forms"

        Protected Overridable Sub RunLoadData()
        End Sub

        Protected Overridable Sub RunLookupData()
        End Sub

        Protected Overridable Sub RunPrintReport()
        End Sub

        Protected Overridable Sub RunControlEnabled()
        End Sub

        Protected Overridable Sub RunBeforeAdd()
        End Sub

        Protected Overridable Sub RunAfterAdd()
        End Sub

        Protected Overridable Sub RunBeforeModify()
        End Sub

        Protected Overridable Function BeforeUpdateToDataBase() As Boolean
            Return True
        End Function

        Protected Overridable Sub RunAfterUpdate()
        End Sub

        Protected Overridable Sub RunAfterCancel()
        End Sub

        Protected Overridable Sub RunAfterMove()
        End Sub

        Protected Overridable Sub ShowMessageNoNullAllowed(ByVal ColumnID As String)
            ShowMessage(ColumnID & " 不允許空白!!", MessageBoxIcon.Warning)
        End Sub

#End Region

#Region "Action modes"

        Protected ReadOnly Property CurrActionMode() As FormActionMode
            Get
                Return _CurrActionMode
            End Get
        End Property

        ''' <summary>
        ''' Takes the form's data set, table and data access object, and shows the first row.
        ''' </summary>
        Protected Sub InitDataAccessObject(ByVal ds As DataSet, ByVal TableName As String, ByVal DAL As QBOSSIDAL.IDAL)
            dsBase = ds
            strTableName = TableName
            objDAL = DAL
            bmBase = Me.BindingContext(ds, TableName)
            dtBase = ds.Tables(TableName)
            AddHandler CType(bmBase, CurrencyManager).ItemChanged, AddressOf bmBase_ItemChanged
            ' Mono binds a control only once its window exists, so a bound control on a page not
            ' yet shown gets its window now; else it neither shows the row nor writes into it.
            For Each objBinding As Binding In bmBase.Bindings
                Dim hWnd As IntPtr = objBinding.Control.Handle
                RemoveHandler objBinding.Control.Enter, AddressOf BoundControl_Enter
                AddHandler objBinding.Control.Enter, AddressOf BoundControl_Enter
                RemoveHandler objBinding.Control.Validated, AddressOf BoundControl_Validated
                AddHandler objBinding.Control.Validated, AddressOf BoundControl_Validated
            Next
            ChangeActionMode(ModeOfData(FormActionMode.NoData))
            AfterMoveTree()
        End Sub

        ''' <summary>
        ''' Sets the mode, the toolbar and the form's controls. Without a mode, a row just written
        ''' goes on being edited.
        ''' </summary>
        Protected Sub ChangeActionMode(Optional ByVal NewMode As FormActionMode = FormActionMode.Edit)
            _CurrActionMode = NewMode
            ' The box holding the focus is the one typed in; Mono raises no Enter for the focus a
            ' form is shown with.
            If ctlTyping Is Nothing AndAlso bmBase IsNot Nothing Then
                For Each objBinding As Binding In bmBase.Bindings
                    If objBinding.Control.Focused Then ctlTyping = objBinding.Control
                Next
            End If
            SetBindingUpdate(NewMode = FormActionMode.Add Or NewMode = FormActionMode.Edit)
            If bmBase IsNot Nothing AndAlso bmBase.Count = 0 Then ClearControlValues()
            SetButtonState()
            RunControlEnabled()
        End Sub

        ''' <summary>
        ''' While adding or editing, the bound controls write into the row as they change, so the row
        ''' holds what they show whenever the form ends its edit; only the box being typed in writes
        ''' once it is validated (Mono's own validation write would clear a refusal), so that its
        ''' Validating handler still finds the row's former value, and until then the row, shown
        ''' again as other controls write, leaves it alone. Otherwise the controls only show the row.
        ''' </summary>
        Private Sub SetBindingUpdate(ByVal Editing As Boolean)
            If bmBase Is Nothing Then Exit Sub
            For Each objBinding As Binding In bmBase.Bindings
                Dim blnTyping As Boolean = Editing AndAlso objBinding.Control Is ctlTyping
                objBinding.DataSourceUpdateMode = If(Editing And Not blnTyping, DataSourceUpdateMode.OnPropertyChanged, DataSourceUpdateMode.Never)
                objBinding.ControlUpdateMode = If(blnTyping, ControlUpdateMode.Never, ControlUpdateMode.OnPropertyChanged)
            Next
        End Sub

        Private ReadOnly Property Editing() As Boolean
            Get
                Return _CurrActionMode = FormActionMode.Add Or _CurrActionMode = FormActionMode.Edit
            End Get
        End Property

        Private Sub BoundControl_Enter(ByVal sender As Object, ByVal e As EventArgs)
            ctlTyping = CType(sender, Control)
            SetBindingUpdate(Editing)
        End Sub

        Private Sub BoundControl_Validated(ByVal sender As Object, ByVal e As EventArgs)
            If Editing Then
                For Each objBinding As Binding In CType(sender, Control).DataBindings
                    objBinding.WriteValue()
                Next
            End If
            ctlTyping = Nothing
            SetBindingUpdate(Editing)
        End Sub

        ''' <summary>
        ''' The row takes what every bound control holds, as ending an edit does.
        ''' </summary>
        Private Sub WriteControlValues()
            If blnWriting Then Exit Sub
            blnWriting = True
            Try
                For Each objBinding As Binding In bmBase.Bindings
                    objBinding.WriteValue()
                Next
            Finally
                blnWriting = False
            End Try
        End Sub

        ''' <summary>
        ''' Mono's EndCurrentEdit, as a form calls it, takes no values from the controls: an added
        ''' row takes them as the edit ends and puts it into the table.
        ''' </summary>
        Private Sub dtBase_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs) Handles dtBase.RowChanged
            If e.Action = DataRowAction.Add And _CurrActionMode = FormActionMode.Add Then WriteControlValues()
        End Sub

        Private Sub dtBase_Changing(ByVal sender As Object, ByVal e As EventArgs) Handles dtBase.ColumnChanging, dtBase.RowChanging
            blnRowWritten = True
        End Sub

        ''' <summary>
        ''' The row shown again without having been written, as when the form cancels its edit, is
        ''' shown in the box being typed in as well.
        ''' </summary>
        Private Sub bmBase_ItemChanged(ByVal sender As Object, ByVal e As ItemChangedEventArgs)
            If e.Index = -1 Then FollowPosition(Me)
            If Not blnRowWritten AndAlso ctlTyping IsNot Nothing Then
                For Each objBinding As Binding In ctlTyping.DataBindings
                    objBinding.ReadValue()
                Next
            End If
            blnRowWritten = False
        End Sub

        ''' <summary>
        ''' Mono's grid keeps its current row when that row goes, as a cancelled add takes it, and
        ''' fails on the next move; bound again, it follows the form's position.
        ''' </summary>
        Private Sub FollowPosition(ByVal Container As Control)
            For Each ctl As Control In Container.Controls
                Dim grid As DataGrid = TryCast(ctl, DataGrid)
                If grid IsNot Nothing AndAlso grid.DataSource IsNot Nothing Then
                    Dim bm As BindingManagerBase = Me.BindingContext(grid.DataSource, grid.DataMember)
                    If grid.CurrentRowIndex >= bm.Count And bm.Count > 0 Then
                        grid.SetDataBinding(grid.DataSource, grid.DataMember)
                        grid.CurrentRowIndex = bm.Position
                    End If
                End If
                FollowPosition(ctl)
            Next
        End Sub

        ''' <summary>
        ''' The bound controls show the row again, as the changes given up are not shown again by
        ''' Mono.
        ''' </summary>
        Private Sub ReadControlValues()
            For Each objBinding As Binding In bmBase.Bindings
                objBinding.ReadValue()
            Next
        End Sub

        ''' <summary>
        ''' With no row left the bound controls show nothing (Mono leaves the last row's values):
        ''' texts empty, no item picked, boxes unchecked.
        ''' </summary>
        Private Sub ClearControlValues()
            For Each objBinding As Binding In bmBase.Bindings
                Dim objValue As Object = CallByName(objBinding.Control, objBinding.PropertyName, CallType.Get)
                CallByName(objBinding.Control, objBinding.PropertyName, CallType.Let, _
                    If(TypeOf objValue Is String, "", If(TypeOf objValue Is Integer, -1, Activator.CreateInstance(objValue.GetType))))
            Next
        End Sub

        Private Function ModeOfData(ByVal EmptyMode As FormActionMode) As FormActionMode
            If bmBase Is Nothing OrElse bmBase.Count = 0 Then Return EmptyMode
            Return FormActionMode.Browse
        End Function

        Private Sub SetButtonState()
            Dim blnBrowse As Boolean = (_CurrActionMode = FormActionMode.Browse)
            Dim blnEditing As Boolean = (_CurrActionMode = FormActionMode.Add Or _CurrActionMode = FormActionMode.Edit)
            Dim blnIdle As Boolean = blnBrowse Or _CurrActionMode = FormActionMode.NoData Or _CurrActionMode = FormActionMode.NoDataAfterDeleteData
            Dim intPosition As Integer = If(bmBase Is Nothing, -1, bmBase.Position)
            Dim intCount As Integer = If(bmBase Is Nothing, 0, bmBase.Count)

            tbrAction.Items("Query").Enabled = blnIdle
            tbrAction.Items("Add").Enabled = blnIdle
            tbrAction.Items("Edit").Enabled = blnBrowse
            tbrAction.Items("Delete").Enabled = blnBrowse
            tbrAction.Items("Save").Enabled = blnEditing
            tbrAction.Items("Cancel").Enabled = blnEditing
            tbrAction.Items("First").Enabled = blnBrowse And intPosition > 0
            tbrAction.Items("Previous").Enabled = blnBrowse And intPosition > 0
            tbrAction.Items("Next").Enabled = blnBrowse And intPosition < intCount - 1
            tbrAction.Items("Last").Enabled = blnBrowse And intPosition < intCount - 1
            tbrAction.Items("Print").Enabled = blnIdle
        End Sub

        Private Sub bmBase_PositionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles bmBase.PositionChanged
            SetButtonState()
        End Sub

        ''' <summary>
        ''' Hides toolbar buttons. The toolbar has no master-detail buttons, so MasterDetail hides none.
        ''' </summary>
        Protected Sub InitButtonHide(ByVal HideButtons As ButtonType)
            tbrAction.Items("Query").Visible = Not ((HideButtons And ButtonType.QueryButton) = ButtonType.QueryButton)
            tbrAction.Items("Delete").Visible = Not ((HideButtons And ButtonType.DeleteButton) = ButtonType.DeleteButton)
        End Sub

#End Region

#Region "Toolbar actions"

        Private Sub tbrAction_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles tbrAction.ItemClicked
            RunAction(e.ClickedItem.Name)
        End Sub

        ''' <summary>
        ''' Runs a toolbar action by its button name: Query, Add, Edit, Delete, Save, Cancel, First,
        ''' Previous, Next, Last, Print or Exit.
        ''' </summary>
        Public Sub RunAction(ByVal ActionName As String)
            If Not tbrAction.Items(ActionName).Enabled Then Exit Sub
            Select Case ActionName
                Case "Query"
                    ChangeActionMode(FormActionMode.Query)
                    RunLookupData()
                    If _CurrActionMode = FormActionMode.Query Then ChangeActionMode(ModeOfData(FormActionMode.NoData))
                Case "Add"
                    RunBeforeAdd()
                    bmBase.AddNew()
                    ChangeActionMode(FormActionMode.Add)
                    RunAfterAdd()
                Case "Edit"
                    RunBeforeModify()
                    ChangeActionMode(FormActionMode.Edit)
                Case "Delete"
                    DeleteData()
                Case "Save"
                    SaveData()
                Case "Cancel"
                    SetBindingUpdate(False)
                    bmBase.CancelCurrentEdit()
                    dsBase.Tables(strTableName).RejectChanges()
                    ReadControlValues()
                    ChangeActionMode(ModeOfData(FormActionMode.NoData))
                    RunAfterCancel()
                    AfterMoveTree()
                Case "First"
                    MoveTo(0)
                Case "Previous"
                    MoveTo(bmBase.Position - 1)
                Case "Next"
                    MoveTo(bmBase.Position + 1)
                Case "Last"
                    MoveTo(bmBase.Count - 1)
                Case "Print"
                    RunPrintReport()
                Case "Exit"
                    Me.Close()
            End Select
        End Sub

        Private Sub SaveData()
            Try
                WriteControlValues()
                bmBase.EndCurrentEdit()
                If Not BeforeUpdateToDataBase() Then Exit Sub
                If objDAL.Update(dsBase) Then
                    dsBase.AcceptChanges()
                    ChangeActionMode(ModeOfData(FormActionMode.NoData))
                    RunAfterUpdate()
                    AfterMoveTree()
                End If
            Catch ex As NoNullAllowedException
                ShowMessageNoNullAllowed(ex.Message.Split("'"c)(1))
            Catch ex As Exception
                ShowErrorMessage(ex.Message)
            End Try
        End Sub

        Private Sub DeleteData()
            ChangeActionMode(FormActionMode.Delete)
            If ShowMessage("確定要刪除此筆資料?", MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Try
                    bmBase.RemoveAt(bmBase.Position)
                    If objDAL.Update(dsBase) Then
                        dsBase.AcceptChanges()
                        ChangeActionMode(ModeOfData(FormActionMode.NoDataAfterDeleteData))
                        RunAfterUpdate()
                        AfterMoveTree()
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex.Message)
                End Try
                dsBase.Tables(strTableName).RejectChanges()
                ReadControlValues()
            End If
            ChangeActionMode(ModeOfData(FormActionMode.NoData))
        End Sub

        Private Sub MoveTo(ByVal Position As Integer)
            MoveTree()
            bmBase.Position = Position
            AfterMoveTree()
        End Sub

        ''' <summary>
        ''' Before a move: the current row takes what its controls hold, and they then only show
        ''' the row moved to.
        ''' </summary>
        Protected Sub MoveTree()
            If _CurrActionMode = FormActionMode.Add Or _CurrActionMode = FormActionMode.Edit Then
                WriteControlValues()
                bmBase.EndCurrentEdit()
            End If
            SetBindingUpdate(False)
        End Sub

        ''' <summary>
        ''' After a move: the form follows the new row and the toolbar its position.
        ''' </summary>
        Protected Sub AfterMoveTree()
            SetBindingUpdate(Editing)
            RunAfterMove()
            SetButtonState()
        End Sub

#End Region

#Region "Helpers"

        Protected Function ShowMessage(ByVal Message As String, ByVal Icon As MessageBoxIcon, Optional ByVal Buttons As MessageBoxButtons = MessageBoxButtons.OK) As DialogResult
            Return MessageBox.Show(Message, "訊息", Buttons, Icon)
        End Function

        Protected Sub ShowErrorMessage(ByVal Message As String)
            MessageBox.Show(Message, "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>
        ''' The controls placed directly on the container are editable only while adding or editing:
        ''' text boxes turn read-only, combo boxes, date pickers and check boxes disabled.
        ''' </summary>
        Protected Sub SetControlEnabled(ByVal Container As Control)
            Dim blnEditing As Boolean = (_CurrActionMode = FormActionMode.Add Or _CurrActionMode = FormActionMode.Edit)
            For Each ctl As Control In Container.Controls
                If TypeOf ctl Is TextBox Then
                    CType(ctl, TextBox).ReadOnly = Not blnEditing
                ElseIf TypeOf ctl Is ComboBox OrElse TypeOf ctl Is DateTimePicker OrElse TypeOf ctl Is CheckBox Then
                    ctl.Enabled = blnEditing
                End If
            Next
        End Sub

        ''' <summary>
        ''' A grid here only shows and picks rows. Mono's grid drops the columns of its table styles
        ''' when a new data source is bound while it has a member, so they are put back.
        ''' </summary>
        Protected Sub SetGridUIFormat(ByVal Grid As DataGrid)
            Grid.ReadOnly = True
            Grid.CaptionVisible = False
            Grid.BackgroundColor = Color.White
            For Each objStyle As DataGridTableStyle In Grid.TableStyles
                Dim objColumns(objStyle.GridColumnStyles.Count - 1) As DataGridColumnStyle
                CType(objStyle.GridColumnStyles, ICollection).CopyTo(objColumns, 0)
                AddHandler Grid.DataSourceChanged, Sub(sender As Object, e As EventArgs) If objStyle.GridColumnStyles.Count = 0 Then objStyle.GridColumnStyles.AddRange(objColumns)
            Next
        End Sub

        ''' <summary>
        ''' Every text box in the container selects its whole text when entered.
        ''' </summary>
        Protected Sub SetTextBoxSelectionLength(ByVal Container As Control)
            For Each ctl As Control In Container.Controls
                If TypeOf ctl Is TextBox Then
                    AddHandler ctl.Enter, Sub(sender As Object, e As EventArgs) CType(sender, TextBox).SelectAll()
                ElseIf ctl.HasChildren Then
                    SetTextBoxSelectionLength(ctl)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Opens the form of the key, the code table QCF100 to QCF150, as a child of this form's MDI
        ''' parent.
        ''' </summary>
        Protected Sub ToOpenForm(ByVal FormKey As String)
            Dim frm As New CrmReports.frmCodeTable(FormKey)
            frm.MdiParent = Me.MdiParent
            frm.Show()
        End Sub

#End Region

    End Class

End Namespace
