Namespace Global.QBOSSIDAL

    ''' <summary>
    ''' The data access object a maintenance form saves through: it writes the changed rows of the
    ''' data set to the database and returns True when they are all written. A class, as the forms
    ''' import it.
    ''' </summary>
    Public MustInherit Class IDAL
        Public MustOverride Function Update(ByVal ds As DataSet) As Boolean
    End Class

End Namespace
