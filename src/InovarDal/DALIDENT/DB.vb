Imports SubSonic

Namespace Global.InovarDal.DALIDENT

    ''' <summary>Queries on the Ident database.</summary>
    Public NotInheritable Class DB
        ''' <summary>
        ''' Starts a SubSonic query on the Ident provider that selects the given column names.
        ''' </summary>
        Public Shared Function [Select](ParamArray columns As String()) As SqlQuery
            Return New SqlQuery("Ident", columns)
        End Function
    End Class

End Namespace
