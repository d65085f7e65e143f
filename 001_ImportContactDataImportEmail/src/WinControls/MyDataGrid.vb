Namespace Global.eDmMaster.WinControls
    ''' <summary>
    ''' A DataGrid that, once GenerateTableStyles is called, gives each table bound to it a table
    ''' style in the grid's own colours, with every column as wide as its widest text.
    ''' </summary>
    Public Class MyDataGrid
        Inherits System.Windows.Forms.DataGrid

        ''' <summary>
        ''' Set once by GenerateTableStyles and never cleared, so from then on every later DataTable
        ''' source gets a fresh style.
        ''' </summary>
        Private _generateTableStyles As Boolean

        ''' <summary>
        ''' Builds nothing by itself; the styles come when the next data source is bound.
        ''' </summary>
        Public Sub GenerateTableStyles()
            _generateTableStyles = True
        End Sub

        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            ' Only a DataTable source gets a style; any other kind of source keeps the styles
            ' already in TableStyles.
            Dim table As DataTable = TryCast(Me.DataSource, DataTable)
            If _generateTableStyles AndAlso table IsNot Nothing Then
                Dim style As New DataGridTableStyle
                style.MappingName = table.TableName
                style.AlternatingBackColor = Me.AlternatingBackColor
                style.BackColor = Me.BackColor
                style.ForeColor = Me.ForeColor
                style.GridLineColor = Me.GridLineColor
                style.HeaderBackColor = Me.HeaderBackColor
                style.HeaderForeColor = Me.HeaderForeColor
                style.SelectionBackColor = Me.SelectionBackColor
                style.SelectionForeColor = Me.SelectionForeColor
                style.PreferredRowHeight = Me.PreferredRowHeight
                style.RowHeaderWidth = Me.RowHeaderWidth
                For Each column As DataColumn In table.Columns
                    Dim textColumn As New DataGridTextBoxColumn
                    textColumn.MappingName = column.ColumnName
                    textColumn.HeaderText = column.Caption
                    ' The header caption sets the least width. For example, with a caption 40
                    ' pixels wide and cells 55 and 30 wide, width ends at 55.
                    Dim width As Integer = TextRenderer.MeasureText(column.Caption, Me.HeaderFont).Width
                    For Each row As DataRow In table.Rows
                        width = Math.Max(width, TextRenderer.MeasureText(row(column).ToString, Me.Font).Width)
                    Next
                    ' Adds 8 pixels of room beside the text, so the 55 above gives a column 63
                    ' wide.
                    textColumn.Width = width + 8
                    style.GridColumnStyles.Add(textColumn)
                Next
                ' Cleared first, so the new table's style is the only one left.
                Me.TableStyles.Clear()
                Me.TableStyles.Add(style)
            End If
            ' Called after the style is in place, so the grid already has the style for the
            ' table's name when it takes the new source.
            MyBase.OnDataSourceChanged(e)
        End Sub
    End Class
End Namespace
