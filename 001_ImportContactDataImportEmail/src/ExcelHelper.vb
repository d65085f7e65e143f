' Describes an Excel workbook reached through the Jet OLE DB provider. Parse pulls the workbook
' path out of an existing connection string into FileName. GetConnectionString rebuilds a Jet 4.0
' / Excel 8.0 string from FileName. TestConnection uses that string to open the workbook and read
' the sheet named by SheetName. FileName must be set, by Parse or directly, before the other two
' calls give a usable result.
Imports System.Data.OleDb

Public Class ExcelHelper

	Public Property FileName() As String
	Public Property SheetName() As String

	Public Sub Parse(ByVal connectionString As String)
		Dim i As Integer
		Dim key As String
		Dim value As String
		Dim values() As String = connectionString.Split(New Char() {";"c})
		Dim j As Integer

		For j = 0 To values.Length - 1
			i = values(j).IndexOf("=")
			' The key is the text before the first '=', with leading spaces trimmed, so
			' "Provider=x; Data Source=book.xls" gives FileName "book.xls"; only the first Data
			' Source entry is taken.
			key = values(j).Substring(0, i).TrimStart()
			value = values(j).Substring(i + 1)
			Select Case key
				Case "Data Source"
					FileName = value
					Exit For
				Case Else
			End Select
		Next
	End Sub

	Public Function GetConnectionString() As String
		Dim strConn As String
		strConn = "Data Source=" & Me.FileName & ";"
		strConn &= "Provider=Microsoft.Jet.OLEDB.4.0;"
		strConn &= "Extended Properties=Excel 8.0;"
		Return strConn
	End Function

	Public Function TestConnection() As Boolean
		Dim strConn As String = GetConnectionString()
		Dim objConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConn)
		Dim blnRtn As Boolean = False

		Try
			objConn.Open()
			' Doubling ']' keeps the sheet name inside the bracket quotes, and the trailing '$'
			' makes Jet address the worksheet itself.
			Dim strSQL As String = "SELECT * FROM [" & Replace(Me.SheetName, "]", "]]") & "$]"
			Dim objCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, objConn)
			Dim objReader As OleDb.OleDbDataReader

			'測試回傳值
			objReader = objCommand.ExecuteReader()
			' The test passes only if at least one row comes back, so an empty sheet is reported
			' as a failure.
			If objReader.Read() Then
				blnRtn = True
			Else
				MessageBox.Show("測試連線工作表 (" & Me.SheetName & ") 失敗", "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
				blnRtn = False
			End If

		Catch ex As Exception
			' Errors are shown to the user rather than rethrown, and the method returns False.
			MessageBox.Show("測試連線失敗" & vbCrLf & ex.Message, "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			objConn.Close()
		End Try

		Return blnRtn
	End Function

	Public Sub New()
	End Sub

End Class
