Namespace Global.QCRMBase

    ''' <summary>
    ''' The modes of a maintenance form. The forms name the same mode differently, so the names of
    ''' one mode share its value.
    ''' </summary>
    Public Enum FormActionMode
        Browse = 0
        EditData = 0
        Browse_Mode = 0
        Add = 1
        AddMode = 1
        AppendData = 1
        Add_Mode = 1
        INIT = 1
        AfterUpdate = 1
        Edit = 2
        ModifyMode = 2
        DeleteData = 2
        QuerySingle_Mode = 2
        AfterDelete = 2
        Query = 3
        Lookup_Mode = 3
        Delete = 4
        Search_Mode = 4
        NoData = 5
        NoDataAfterDeleteData = 6
    End Enum

    ''' <summary>
    ''' Toolbar buttons a form can hide. ActionAdd and frmAdd name MasterDetail.
    ''' </summary>
    <Flags()> Public Enum ButtonType
        QueryButton = 1
        DeleteButton = 2
        MasterDetail = 4
        ActionAdd = 4
        frmAdd = 4
    End Enum

End Namespace
