Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class ValidadorPessoalService

        ''' <summary>
        ''' The training actions whose saved hours still to use differ from their hours minus the hours
        ''' already used per step (never below 0), as JAccaoFormacao computes them; ordered by process
        ''' number and year. JValidaAccaoHorasPUtil lists them and saves the corrected value.
        ''' </summary>
        Public Function Check_AccaoFormacaoHorasPorUtilizar() As List(Of DTOAccaoFormacaoHorasPUtilizar)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT a.Pk_RegBioAccaoFormacao AS PK, p.Numproc, p.Nome, a.Ano, a.Formacao, COALESCE(a.Horas, 0) AS Horas, " &
                "COALESCE(a._NumHorasPorUtilizar, 0) AS PorUtilizar, " &
                "COALESCE((SELECT SUM(e.Horas) FROM PessoalAcaoFormacaoHorasEscalao e WHERE e.FK_RegBioAccaoFormacao = a.Pk_RegBioAccaoFormacao), 0) AS HorasEscalao " &
                "FROM RegBioAccaoFormacao a JOIN Pessoal p ON p.PK_Pessoal = a.IDFuncionario ORDER BY p.Numproc, a.Ano, a.Pk_RegBioAccaoFormacao")
            Dim lista As New List(Of DTOAccaoFormacaoHorasPUtilizar)
            For Each r As DataRow In dt.Rows
                Dim horas = CDbl(r("Horas")), escalao = CDbl(r("HorasEscalao")), atual = CDbl(r("PorUtilizar"))
                Dim corretas = Math.Max(0.0, horas - escalao)
                If Math.Abs(corretas - atual) < 0.005 Then Continue For
                lista.Add(New DTOAccaoFormacaoHorasPUtilizar With {._PKRegBioAccaoFormacao = CInt(r("PK")),
                    ._Processo = If(IsDBNull(r("Numproc")), 0, CInt(r("Numproc"))), ._Nome = If(IsDBNull(r("Nome")), "", CStr(r("Nome"))),
                    ._AnoFormacao = If(IsDBNull(r("Ano")), "", CStr(r("Ano"))), ._Formacao = If(IsDBNull(r("Formacao")), "", CStr(r("Formacao"))),
                    ._Horas = horas, ._HorasEscalao = escalao, ._HorasPorUtilizar = atual, ._HorasCorretas = corretas})
            Next
            Return lista
        End Function

    End Class

End Namespace
