Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A named group of records (salary keys) to print together in a report.</summary>
    Public Class DTOGrupoImpressao
        Public _PKGrupoImpressao As Integer
        Public _CodigoReport As String
        Public _NomeGrupo As String
        Public _Observacoes As String
        Public _RegistosList As List(Of String)
        Public Sub New(PK As Integer, CodigoReport As String, NomeGrupo As String, Observacoes As String, Registos As List(Of String))
            _PKGrupoImpressao = PK : _CodigoReport = CodigoReport : _NomeGrupo = NomeGrupo : _Observacoes = Observacoes : _RegistosList = Registos
        End Sub
    End Class

End Namespace
