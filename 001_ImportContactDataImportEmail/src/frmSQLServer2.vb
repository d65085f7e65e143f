' Acts as a wizard page that lists the user tables of a SQL Server database and lets the user pick
' which column of the chosen table feeds each contact field. Load reads the connection string from
' SetInfo.List and fills the table list. Each time a table is selected, its column names are
' loaded into every field combo. Next copies each combo's chosen column name into the matching
' SetInfo property, stores the table name under the "Table" key and moves to frmSQLServer3. Prior
' moves back to frmSQLServer1. Both query methods depend on the connectionString field, so Load
' must set it before any query runs.
Option Explicit On 

Imports System.Data.SqlClient

Public Class frmSQLServer2
    Inherits ImportContactData.ImportEmail.frmBase

    ''' <summary>
    ''' Copied from SetInfo.List("ConnectionString") in Load; RetrieveTableList and
    ''' RetrieveColumnList each build a new SqlConnection from it.
    ''' </summary>
    Private connectionString As String

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "Form Handler"


    ''' <summary>
    ''' Only records which form to show next; nothing chosen on this page is written to SetInfo when
    ''' going back.
    ''' </summary>
    Private Sub frmSQLServer2_ClickPriorButton(ByVal sender As Object) Handles MyBase.ClickPriorButton
        Me.ActionForm = GetType(frmSQLServer1)
    End Sub

    Private Sub frmSQLServer2_ClickNextButton(ByVal sender As Object) Handles MyBase.ClickNextButton
        ' Every field combo is bound to a one-column syscolumns table, so Row.Item(0) is the
        ' chosen column name. Each combo must have a selected row here, because the code reads
        ' Drv.Row without a check.
        Dim Drv As DataRowView

        Drv = cboChnName.SelectedItem
        SetInfo.ChnName = Drv.Row.Item(0).ToString
        Drv = cboPersonID.SelectedItem
        SetInfo.PersonID = Drv.Row.Item(0).ToString
        Drv = cboEngName.SelectedItem
        SetInfo.EngName = Drv.Row.Item(0).ToString
        Drv = cboEmail.SelectedItem
        SetInfo.Email = Drv.Row.Item(0).ToString
        Drv = cboNickName.SelectedItem
        SetInfo.NickName = Drv.Row.Item(0).ToString

        Drv = cboUnifyNo.SelectedItem
        SetInfo.UnifyNo = Drv.Row.Item(0).ToString
        Drv = cboURL.SelectedItem
        SetInfo.URL = Drv.Row.Item(0).ToString
        Drv = cboCompanyEmail.SelectedItem
        SetInfo.CompanyEmail = Drv.Row.Item(0).ToString
        Drv = cboBossName.SelectedItem
        SetInfo.BossName = Drv.Row.Item(0).ToString
        Drv = cboChnTitle.SelectedItem
        SetInfo.ChnTitle = Drv.Row.Item(0).ToString
        Drv = cboEngTitle.SelectedItem
        SetInfo.EngTitle = Drv.Row.Item(0).ToString
        Drv = cboPost1.SelectedItem
        SetInfo.Post1 = Drv.Row.Item(0).ToString
        Drv = cboMobile.SelectedItem
        SetInfo.Mobile = Drv.Row.Item(0).ToString
        Drv = cboCompanyName.SelectedItem
        SetInfo.CompanyName = Drv.Row.Item(0).ToString
        Drv = cboConnAddress.SelectedItem
        SetInfo.ConnAddress = Drv.Row.Item(0).ToString
        Drv = cboPost2.SelectedItem
        SetInfo.Post2 = Drv.Row.Item(0).ToString
        Drv = cboHomeAddress.SelectedItem
        SetInfo.HomeAddress = Drv.Row.Item(0).ToString
        Drv = cboPost3.SelectedItem
        SetInfo.Post3 = Drv.Row.Item(0).ToString
        Drv = cboCompanyAddress.SelectedItem
        SetInfo.CompanyAddress = Drv.Row.Item(0).ToString

        Drv = cboDepartment.SelectedItem
        SetInfo.Department = Drv.Row.Item(0).ToString
        Drv = cboDayTel.SelectedItem
        SetInfo.DayTel = Drv.Row.Item(0).ToString
        Drv = cboCompanyTel.SelectedItem
        SetInfo.CompanyTel = Drv.Row.Item(0).ToString
        Drv = cboNightTel.SelectedItem
        SetInfo.NightTel = Drv.Row.Item(0).ToString
        Drv = cboFax.SelectedItem
        SetInfo.Fax = Drv.Row.Item(0).ToString
        Drv = cboIM.SelectedItem
        SetInfo.IM = Drv.Row.Item(0).ToString
        Drv = cboICQ.SelectedItem
        SetInfo.ICQ = Drv.Row.Item(0).ToString
        Drv = cboMSN.SelectedItem
        SetInfo.MSN = Drv.Row.Item(0).ToString
        Drv = cboYahoo.SelectedItem
        SetInfo.Yahoo = Drv.Row.Item(0).ToString

        ' cbxTable rows come from "SELECT id, name", so index 1 is the table name, while the
        ' selection handler reads index 0, the object id.
        Drv = cbxTable.SelectedItem
        Dim strTable As String
        strTable = Drv.Row.Item(1).ToString
        ' Overwriting an existing entry means that passing this page more than once replaces the
        ' table name instead of adding a second "Table" entry.
        If SetInfo.List.Contains("Table") Then
            SetInfo.List.Item("Table") = strTable
        Else
            SetInfo.List.Add("Table", strTable)
        End If
        ' Set only after every mapping and the table name are stored, so the next page sees the
        ' complete set.
        Me.ActionForm = GetType(frmSQLServer3)
    End Sub

    Private Sub frmSQLServer2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.PictureBox1.Visible = False
        ' Hides PictureBox1 and fixes the size this page needs.
        Me.Size = New Size(624, 280)

        ' The "ConnectionString" entry must already be in SetInfo.List. It is read before
        ' RetrieveTableList because both query methods connect with this field.
        Me.connectionString = SetInfo.List.Item("ConnectionString").ToString

        ' Binding cbxTable raises SelectedIndexChanged for the first table, so its columns are
        ' loaded without any user action. With no user tables, nothing is selected, the column
        ' lists stay empty and 下一步 is off.
        RetrieveTableList()
        Me.butNext.Enabled = Me.cbxTable.Items.Count > 0

    End Sub

#End Region

#Region "RetrieveDataSource"

    ''' <summary>
    ''' List all tables in the specified database
    ''' </summary>
    Private Sub RetrieveTableList()
        Dim objCon As SqlClient.SqlConnection
        Dim daAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String
        Dim dsSysobjects As DataSet

        ' The connection is never opened here. SqlDataAdapter.Fill opens a closed connection for
        ' the duration of the query and closes it again.
        objCon = New SqlClient.SqlConnection(Me.connectionString)

        ' xtype='U' keeps only user tables and leaves out system tables and views. The column
        ' order matters: id is item 0 and name is item 1, and the two handlers rely on those
        ' positions.
        strSQL = "SELECT id, name FROM sysobjects WHERE xtype='U' ORDER BY sysobjects.name"

        daAdapter = New SqlClient.SqlDataAdapter(strSQL, objCon)

        dsSysobjects = New DataSet()
        daAdapter.Fill(dsSysobjects, "sysobjects")

        ' DataSource is assigned before DisplayMember and ValueMember. The combo therefore shows
        ' "name" and returns "id" as SelectedValue once both are set.
        Me.cbxTable.DataSource = dsSysobjects.Tables("sysobjects")
        Me.cbxTable.DisplayMember = "name"
        Me.cbxTable.ValueMember = "id"
    End Sub

    ''' <summary>
    ''' List all columns of the specified table
    ''' </summary>
    ''' <param name="TableID">Table object id</param>
    Private Sub RetrieveColumnList(ByVal TableID As String)
        Dim objCon As SqlClient.SqlConnection
        Dim daAdapter As SqlClient.SqlDataAdapter
        Dim strSQLName As String
        Dim dsChnNameColumns As DataSet

        objCon = New SqlClient.SqlConnection(Me.connectionString)

        ' The join on sysobjects.id=@TableID limits the rows to the columns of that one object,
        ' and only if it is a user table. The result is sorted by name, so every field combo lists
        ' the columns alphabetically.
        strSQLName = "SELECT syscolumns.name FROM syscolumns " & _
                "INNER JOIN sysobjects ON sysobjects.id=syscolumns.id AND " & _
                " sysobjects.xtype='U' AND sysobjects.id=@TableID " & _
                "ORDER BY syscolumns.name "

        daAdapter = New SqlClient.SqlDataAdapter(strSQLName, objCon)
        ' TableID arrives as the text form of sysobjects.id. It is sent as a parameter rather than
        ' concatenated into the SQL string.
        daAdapter.SelectCommand.Parameters.AddWithValue("@TableID", TableID)
        dsChnNameColumns = New DataSet()
        ' Each field combo gets its own DataSet, filled by re-running the same query. Binding
        ' several combos to one DataTable would make them share a CurrencyManager, so choosing a
        ' column in one combo would move all of them. With separate tables each field keeps its
        ' own selection, at the cost of one query per field.
        daAdapter.Fill(dsChnNameColumns, "syscolumns")
        Dim dsEngNameColumns As DataSet = New DataSet()
        daAdapter.Fill(dsEngNameColumns, "syscolumns")
        Dim dsEmailColumns As DataSet = New DataSet()
        daAdapter.Fill(dsEmailColumns, "syscolumns")
        Dim dsNickNameColumns As DataSet = New DataSet()
        daAdapter.Fill(dsNickNameColumns, "syscolumns")
        Dim dsUnifyNoColumns As DataSet = New DataSet()
        daAdapter.Fill(dsUnifyNoColumns, "syscolumns")
        Dim dsURLColumns As DataSet = New DataSet
        daAdapter.Fill(dsURLColumns, "syscolumns")
        Dim dsCompanyEmailColumns As DataSet = New DataSet
        daAdapter.Fill(dsCompanyEmailColumns, "syscolumns")
        Dim dsBossNameColumns As DataSet = New DataSet
        daAdapter.Fill(dsBossNameColumns, "syscolumns")
        Dim dsChnTitleColumns As DataSet = New DataSet
        daAdapter.Fill(dsChnTitleColumns, "syscolumns")
        Dim dsEngTitleColumns As DataSet = New DataSet()
        daAdapter.Fill(dsEngTitleColumns, "syscolumns")
        Dim dsPost1Columns As DataSet = New DataSet
        daAdapter.Fill(dsPost1Columns, "syscolumns")
        Dim dsMobileColumns As DataSet = New DataSet
        daAdapter.Fill(dsMobileColumns, "syscolumns")
        Dim dsCompanyNameColumns As DataSet = New DataSet
        daAdapter.Fill(dsCompanyNameColumns, "syscolumns")
        Dim dsConnAddressColumns As DataSet = New DataSet
        daAdapter.Fill(dsConnAddressColumns, "syscolumns")
        Dim dsPost2Columns As DataSet = New DataSet
        daAdapter.Fill(dsPost2Columns, "syscolumns")
        Dim dsHomeAddressColumns As DataSet = New DataSet()
        daAdapter.Fill(dsHomeAddressColumns, "syscolumns")
        Dim dsPost3Columns As DataSet = New DataSet
        daAdapter.Fill(dsPost3Columns, "syscolumns")
        Dim dsCompanyAddressColumns As DataSet = New DataSet
        daAdapter.Fill(dsCompanyAddressColumns, "syscolumns")
        Dim dsDepartmentColumns As DataSet = New DataSet
        daAdapter.Fill(dsDepartmentColumns, "syscolumns")
        Dim dsDayTelColumns As DataSet = New DataSet
        daAdapter.Fill(dsDayTelColumns, "syscolumns")
        Dim dsCompanyTelColumns As DataSet = New DataSet
        daAdapter.Fill(dsCompanyTelColumns, "syscolumns")
        Dim dsNightTelColumns As DataSet = New DataSet
        daAdapter.Fill(dsNightTelColumns, "syscolumns")
        Dim dsFaxColumns As DataSet = New DataSet
        daAdapter.Fill(dsFaxColumns, "syscolumns")
        Dim dsIMColumns As DataSet = New DataSet
        daAdapter.Fill(dsIMColumns, "syscolumns")
        Dim dsICQColumns As DataSet = New DataSet
        daAdapter.Fill(dsICQColumns, "syscolumns")
        Dim dsMSNColumns As DataSet = New DataSet
        daAdapter.Fill(dsMSNColumns, "syscolumns")
        Dim dsYahooColumns As DataSet = New DataSet
        daAdapter.Fill(dsYahooColumns, "syscolumns")
        Dim dsPersonIDColumns As DataSet = New DataSet
        daAdapter.Fill(dsPersonIDColumns, "syscolumns")

        ' Both members are "name" because the column name is what the Next handler stores. After
        ' binding, each combo starts on the alphabetically first column of the table.
        Me.cboPersonID.DataSource = dsPersonIDColumns.Tables("syscolumns")
        Me.cboPersonID.DisplayMember = "name"
        Me.cboPersonID.ValueMember = "name"
        Me.cboChnName.DataSource = dsChnNameColumns.Tables("syscolumns")
        Me.cboChnName.DisplayMember = "name"
        Me.cboChnName.ValueMember = "name"
        Me.cboEngName.DataSource = dsEngNameColumns.Tables("syscolumns")
        Me.cboEngName.DisplayMember = "name"
        Me.cboEngName.ValueMember = "name"
        Me.cboNickName.DataSource = dsNickNameColumns.Tables("syscolumns")
        Me.cboNickName.DisplayMember = "name"
        Me.cboNickName.ValueMember = "name"
        Me.cboMobile.DataSource = dsMobileColumns.Tables("syscolumns")
        Me.cboMobile.DisplayMember = "name"
        Me.cboMobile.ValueMember = "name"
        Me.cboCompanyName.DataSource = dsCompanyNameColumns.Tables("syscolumns")
        Me.cboCompanyName.DisplayMember = "name"
        Me.cboCompanyName.ValueMember = "name"
        Me.cboUnifyNo.DataSource = dsUnifyNoColumns.Tables("syscolumns")
        Me.cboUnifyNo.DisplayMember = "name"
        Me.cboUnifyNo.ValueMember = "name"
        Me.cboURL.DataSource = dsURLColumns.Tables("syscolumns")
        Me.cboURL.DisplayMember = "name"
        Me.cboURL.ValueMember = "name"
        Me.cboCompanyEmail.DataSource = dsCompanyEmailColumns.Tables("syscolumns")
        Me.cboCompanyEmail.DisplayMember = "name"
        Me.cboCompanyEmail.ValueMember = "name"

        ' Binding order has no effect on the result; each combo is tied only to its own DataSet
        ' filled above.
        Me.cboDepartment.DataSource = dsDepartmentColumns.Tables("syscolumns")
        Me.cboDepartment.DisplayMember = "name"
        Me.cboDepartment.ValueMember = "name"
        Me.cboBossName.DataSource = dsBossNameColumns.Tables("syscolumns")
        Me.cboBossName.DisplayMember = "name"
        Me.cboBossName.ValueMember = "name"
        Me.cboChnTitle.DataSource = dsChnTitleColumns.Tables("syscolumns")
        Me.cboChnTitle.DisplayMember = "name"
        Me.cboChnTitle.ValueMember = "name"
        Me.cboEngTitle.DataSource = dsEngTitleColumns.Tables("syscolumns")
        Me.cboEngTitle.DisplayMember = "name"
        Me.cboEngTitle.ValueMember = "name"
        Me.cboPost1.DataSource = dsPost1Columns.Tables("syscolumns")
        Me.cboPost1.DisplayMember = "name"
        Me.cboPost1.ValueMember = "name"
        Me.cboConnAddress.DataSource = dsConnAddressColumns.Tables("syscolumns")
        Me.cboConnAddress.DisplayMember = "name"
        Me.cboConnAddress.ValueMember = "name"
        Me.cboPost2.DataSource = dsPost2Columns.Tables("syscolumns")
        Me.cboPost2.DisplayMember = "name"
        Me.cboPost2.ValueMember = "name"
        Me.cboHomeAddress.DataSource = dsHomeAddressColumns.Tables("syscolumns")
        Me.cboHomeAddress.DisplayMember = "name"
        Me.cboHomeAddress.ValueMember = "name"
        Me.cboPost3.DataSource = dsPost3Columns.Tables("syscolumns")
        Me.cboPost3.DisplayMember = "name"
        Me.cboPost3.ValueMember = "name"
        Me.cboCompanyAddress.DataSource = dsCompanyAddressColumns.Tables("syscolumns")
        Me.cboCompanyAddress.DisplayMember = "name"
        Me.cboCompanyAddress.ValueMember = "name"
        Me.cboDayTel.DataSource = dsDayTelColumns.Tables("syscolumns")
        Me.cboDayTel.DisplayMember = "name"
        Me.cboDayTel.ValueMember = "name"
        Me.cboNightTel.DataSource = dsNightTelColumns.Tables("syscolumns")
        Me.cboNightTel.DisplayMember = "name"
        Me.cboNightTel.ValueMember = "name"
        Me.cboCompanyTel.DataSource = dsCompanyTelColumns.Tables("syscolumns")
        Me.cboCompanyTel.DisplayMember = "name"
        Me.cboCompanyTel.ValueMember = "name"
        Me.cboFax.DataSource = dsFaxColumns.Tables("syscolumns")
        Me.cboFax.DisplayMember = "name"
        Me.cboFax.ValueMember = "name"
        Me.cboIM.DataSource = dsIMColumns.Tables("syscolumns")
        Me.cboIM.DisplayMember = "name"
        Me.cboIM.ValueMember = "name"
        ' cboEmail is bound here rather than with the other e-mail combo. Its DataSet,
        ' dsEmailColumns, is the one filled for it earlier.
        Me.cboEmail.DataSource = dsEmailColumns.Tables("syscolumns")
        Me.cboEmail.DisplayMember = "name"
        Me.cboEmail.ValueMember = "name"
        Me.cboICQ.DataSource = dsICQColumns.Tables("syscolumns")
        Me.cboICQ.DisplayMember = "name"
        Me.cboICQ.ValueMember = "name"
        Me.cboMSN.DataSource = dsMSNColumns.Tables("syscolumns")
        Me.cboMSN.DisplayMember = "name"
        Me.cboMSN.ValueMember = "name"
        Me.cboYahoo.DataSource = dsYahooColumns.Tables("syscolumns")
        Me.cboYahoo.DisplayMember = "name"
        Me.cboYahoo.ValueMember = "name"
        ' The mapping tabs are enabled only after a column list has been bound. If no table is
        ' ever selected, this line does not run.
        Me.UltraTabControl1.Enabled = True

    End Sub


#End Region

    ''' <summary>
    ''' Load columns of the specified table after selected index changed
    ''' in the table list.
    ''' </summary>
    Private Sub cbxTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTable.SelectedIndexChanged
        ' Runs when a table is picked and also when cbxTable is first bound in Load. Each run
        ' rebinds every field combo, so any column picks made for the previous table are lost.
        Dim Drv As DataRowView

        Drv = cbxTable.SelectedItem
        Dim strTableID As String
        ' Item(0) is the sysobjects id, not the name. RetrieveColumnList matches on id, so two
        ' tables with the same name under different owners still get their own column lists.
        strTableID = Drv.Row.Item(0).ToString

        ' Example: switching from one table to another re-runs the column query once per field
        ' combo with the new id. Every field then shows that table's first column by name until
        ' the user changes it.
        RetrieveColumnList(strTableID)
    End Sub
End Class
