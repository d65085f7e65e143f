''' <summary>
''' The DataSet frmSQLServer2's designer places on the form.
''' </summary>
Public Class dsSQLTables
    Inherits DataSet
End Class
