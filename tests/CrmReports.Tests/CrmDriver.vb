Imports System.Reflection

' WinForms under Mono runs one message loop at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh CRM database in the SQL Server stand-in, on a free port, that the CRM's connection
''' string points at; and the CRM started as a user starts it, with 人員基本資料 opened from its menu.
''' </summary>
Friend Class CrmDriver
    Implements IDisposable

    Private ReadOnly _server As SqlServer.TdsServer
    Public ReadOnly Main As New frmMain
    Public Form As frmQCF220

    Public Sub New(Optional ByVal openPeople As Boolean = True)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "crmtests", Guid.NewGuid().ToString("N"))
        _server = New SqlServer.TdsServer(folder)
        _server.AddLogin("sa", "crm")
        _server.AddSchema("CRM", Path.Combine(RepoRoot(), "db", "CRM.sql"))
        Dim port As Integer = _server.Start(0)
        QCRMDBDAL.DBAccess.ConnectionString = "server=127.0.0.1," & port & "; database=CRM; uid=sa; pwd=crm"
        Main.Show()
        If openPeople Then Me.OpenPeople()
    End Sub

    ''' <summary>
    ''' Opens 人員基本資料 from the main form's menu.
    ''' </summary>
    Public Sub OpenPeople()
        ClickMenu("mnuQCF220")
        Form = CType(Main.MdiChildren.Last(), frmQCF220)
        Application.DoEvents()
    End Sub

    Public Sub ClickMenu(ByVal name As String)
        Main.mnuMain.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)()).Single(Function(i) i.Name = name).PerformClick()
    End Sub

    Private Shared Function RepoRoot() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "Crm.sln"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return dir
    End Function

    ''' <summary>
    ''' Adds a person through frmQCF220 and leaves him current.
    ''' </summary>
    Public Shared Sub AddPerson(ByVal f As frmQCF220, ByVal name As String, Optional ByVal relation As String = "01", Optional ByVal category As String = "A", Optional ByVal category2 As String = "")
        f.RunAction("Add")
        f.txChnName.Text = name
        f.txRelationID.Text = relation
        f.txCategoryNo1.Text = category
        f.txCategoryNo2.Text = category2
        f.RunAction("Save")
    End Sub

    ''' <summary>
    ''' Runs SQL straight against the database.
    ''' </summary>
    Public Function Query(ByVal sql As String) As DataTable
        Using cn As New SqlClient.SqlConnection(QCRMDBDAL.DBAccess.ConnectionString)
            Dim dt As New DataTable
            Call New SqlClient.SqlDataAdapter(sql, cn).Fill(dt)
            Return dt
        End Using
    End Function

    ''' <summary>
    ''' Calls a handler of the form by name, as its event would.
    ''' </summary>
    Public Shared Sub Raise(ByVal target As Object, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {sender, e})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
        Main.Dispose()
        _server.Stop()
    End Sub
End Class

''' <summary>
''' Answers the modal windows a test opens: a timer on the test's thread hands each new form to
''' the test's handler once, and records and answers every message box.
''' </summary>
Friend Class ModalDriver
    Implements IDisposable

    Private ReadOnly _timer As New Timer With {.Interval = 50}
    Private ReadOnly _seen As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(Optional ByVal handler As Action(Of Form) = Nothing, Optional ByVal answer As DialogResult = DialogResult.OK)
        AddHandler _timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f.Visible OrElse Not _seen.Add(f) Then Continue For
                    ' A dialog shown again (an open-file dialog, say) is handed over again.
                    AddHandler f.VisibleChanged, Sub(s As Object, e As EventArgs) If Not CType(s, Form).Visible Then _seen.Remove(CType(s, Form))
                    If f.GetType().Name = "MessageBoxForm" Then
                        Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.DialogResult = answer
                    ElseIf handler IsNot Nothing AndAlso f.Modal Then
                        handler(f)
                    End If
                Next
            End Sub
        _timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
