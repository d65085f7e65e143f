''' <summary>
''' The sources frmChooseSource lists, in the order of its list.
''' </summary>
Public Enum DataSourceType
    SQLServer
    Excel
    Text
End Enum

''' <summary>
''' SQLHelper.AuthMode holds these values; 1 means Windows authentication.
''' </summary>
Public Enum AuthenticationModel
    WindowAuth = 1
    SQLAuth = 2
End Enum
