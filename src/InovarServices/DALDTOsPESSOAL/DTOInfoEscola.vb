Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>The school's name and tax number, as handed to the usage statistics.</summary>
    Public Class DTOInfoEscola
        Public Sub New(NomeEscola As String, NIFEscola As String)
            Me.NomeEscola = NomeEscola
            Me.NIFEscola = NIFEscola
        End Sub

        Public ReadOnly Property NomeEscola As String
        Public ReadOnly Property NIFEscola As String
    End Class

End Namespace
