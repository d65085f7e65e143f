''' <summary>
''' These tests check the helpers without any page. TextHelper.Retrieve reads a file written in the
''' system default encoding and splits each line on Delimiter, trimming each field. It returns a
''' two-dimensional array whose first index is the column and whose second is the line. The first
''' line fixes the column count: shorter lines leave Nothing, extra fields are dropped, and an empty
''' file gives Nothing. SQLHelper and ExcelHelper turn their settings into a connection string with
''' GetConnectionString, and Parse reads the same fields back. With Windows login, LoginUser is left
''' out of the string and comes back as Nothing.
''' </summary>
Public Class HelperTests

    Private Shared Function TempFile(ByVal text As String) As String
        Dim path As String = IO.Path.GetTempFileName()
        File.WriteAllText(path, text, System.Text.Encoding.Default)
        Return path
    End Function

    <Fact>
    Public Sub Retrieve_SplitsEachLineOnTheDelimiterAndTrims()
        Dim helper As New TextHelper With {.FileName = TempFile(" a " & vbTab & " b c" & vbCrLf & "d" & vbTab & "e" & vbCrLf), .Delimiter = vbTab}
        Dim data(,) As String = helper.Retrieve()
        Assert.Equal({"a", "d", "b c", "e"}, data.Cast(Of String)().ToArray())
    End Sub

    <Fact>
    Public Sub Retrieve_FirstLineSetsTheColumns()
        Dim helper As New TextHelper With {.FileName = TempFile("a,b,c" & vbCrLf & "d,e" & vbCrLf & "f,g,h,i" & vbCrLf), .Delimiter = ","c}
        Dim data(,) As String = helper.Retrieve()
        Assert.Equal(2, data.GetUpperBound(0))
        Assert.Equal(2, data.GetUpperBound(1))
        Assert.Null(data(2, 1))
        Assert.Equal("h", data(2, 2))
    End Sub

    <Fact>
    Public Sub Retrieve_EmptyFileGivesNothing()
        Dim helper As New TextHelper With {.FileName = TempFile(""), .Delimiter = ","c}
        Assert.Null(helper.Retrieve())
    End Sub

    <Fact>
    Public Sub SQLHelper_SqlLoginRoundTripsThroughItsConnectionString()
        Dim source As New SQLHelper With {.AuthMode = AuthenticationModel.SQLAuth, .Server = "srv", .LoginUser = "sa", .Password = "pw"}
        Dim connection As String = source.GetConnectionString("Contacts")
        Assert.Equal("server=srv; database=Contacts; uid=sa; pwd=pw", connection)

        Dim parsed As New SQLHelper
        parsed.Parse(connection)
        Assert.Equal({"srv", "Contacts", "sa", "pw"}, {parsed.Server, parsed.DataBase, parsed.LoginUser, parsed.Password})
        Assert.Equal(0, parsed.AuthMode)
    End Sub

    <Fact>
    Public Sub SQLHelper_WindowsLoginRoundTripsThroughItsConnectionString()
        Dim source As New SQLHelper With {.AuthMode = AuthenticationModel.WindowAuth, .Server = "srv", .LoginUser = "ignored"}
        Dim connection As String = source.GetConnectionString("Contacts")
        Assert.Equal("server=srv; database=Contacts; integrated security=SSPI; persist security info=False", connection)

        Dim parsed As New SQLHelper
        parsed.Parse(connection)
        Assert.Equal(AuthenticationModel.WindowAuth, CType(parsed.AuthMode, AuthenticationModel))
        Assert.Null(parsed.LoginUser)
    End Sub

    <Fact>
    Public Sub ExcelHelper_FileRoundTripsThroughItsConnectionString()
        Dim source As New ExcelHelper With {.FileName = "/data/people.xls"}
        Dim connection As String = source.GetConnectionString()
        Assert.Equal("Data Source=/data/people.xls;Provider=Microsoft.Jet.OLEDB.4.0;Extended Properties=Excel 8.0;", connection)

        Dim parsed As New ExcelHelper
        parsed.Parse(connection)
        Assert.Equal("/data/people.xls", parsed.FileName)
    End Sub
End Class
