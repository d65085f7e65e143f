Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' The SQL Server stand-in in this test process, on a free port with a fresh data folder, and
''' the wizard's ConnectSQLString pointed at its CRM database.
''' </summary>
Friend NotInheritable Class CrmDatabase

    Public Shared ReadOnly Port As Integer

    Shared Sub New()
        Dim server As New SqlServer.TdsServer(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        server.AddLogin("sa", "crm")
        server.AddSchema("CRM", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CRM.sql"))
        Port = server.Start(0)
        ' Mono keeps the run's configuration in one object and builds AppSettings from it on
        ' every read, so the setting is changed there.
        Dim system As Object = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim config As Configuration = CType(system.GetType().GetProperty("Configuration", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(system), Configuration)
        config.AppSettings.Settings.Remove("ConnectSQLString")
        config.AppSettings.Settings.Add("ConnectSQLString", ConnectionString("CRM"))
    End Sub

    ''' <summary>
    ''' Empties the tables the wizard writes, so each test starts from none.
    ''' </summary>
    Public Shared Sub Clear()
        Execute("DELETE FROM QCF220", "CRM")
        Execute("DELETE FROM EmailGroupMember", "CRM")
    End Sub

    Public Shared Function ConnectionString(ByVal database As String) As String
        Return "server=127.0.0.1," & Port & "; database=" & database & "; uid=sa; pwd=crm"
    End Function

    Public Shared Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Using adapter As New SqlDataAdapter(sql, ConnectionString("CRM"))
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Public Shared Sub Execute(ByVal sql As String, ByVal database As String)
        Using connection As New SqlConnection(ConnectionString(database)), command As New SqlCommand(sql, connection)
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
