Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The staff data the web API models (WebAPI.Models) hand to eduBOX and to the municipality.</summary>
    Partial Public Class PessoalMunicipiosService

        ''' <summary>The staff with the "send to SIGA" tick still working in the economic year, by name.</summary>
        Public Function GetListaPessoal_SIGA(AnoLetivo As Integer, AnoEconomico As Integer) As List(Of DTOEduboxInfoPessoal)
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.Numproc, p.Nome, p.NumContribuinte, p.Email, p.Docente FROM Pessoal p WHERE COALESCE(p.ExportarParaSIGA, 0) = 1 " &
                "AND (p.Data_CessacaoFuncao IS NULL OR YEAR(p.Data_CessacaoFuncao) >= @ano) ORDER BY p.Nome", SQL.Parameter("ano", AnoEconomico)).Rows.Cast(Of DataRow).Select(
                Function(r) New DTOEduboxInfoPessoal With {.NumProcesso = CInt(If(IsDBNull(r(0)), 0, r(0))), .Nome = Txt(r(1)), .NIF = Txt(r(2)), .Email = Txt(r(3)), .Docente = Txt(r(4)) = "S"}).ToList
        End Function

        ''' <summary>The working staff the school exports to the municipality, by name.</summary>
        Public Function GetListaMunicipPessoal_Base() As List(Of DTOMunicipInfoPessoalBase)
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.NumeroFuncionarioMunicipio, p.Numproc, p.Nome, p.NumContribuinte, p.Email, p.Docente FROM Pessoal p " &
                "WHERE COALESCE(p.ExportarParaMunicipio, 0) = 1 AND " & FuncionarioAtivo & " ORDER BY p.Nome").Rows.Cast(Of DataRow).Select(
                Function(r) New DTOMunicipInfoPessoalBase With {.NumeroMunicipio = Txt(r(0)), .NumProcesso = CInt(If(IsDBNull(r(1)), 0, r(1))), .Nome = Txt(r(2)), .NIF = Txt(r(3)),
                                                                .Email = Txt(r(4)), .Docente = Txt(r(5)) = "S"}).ToList
        End Function

        ''' <summary>This year's absences of the working staff exported to the municipality, by name and day.</summary>
        Public Function GetListaMunicipPessoal_Ausencias() As List(Of DTOMunicipInfoPessoalAusencias)
            Dim pks = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal FROM Pessoal p WHERE COALESCE(p.ExportarParaMunicipio, 0) = 1 AND " & FuncionarioAtivo).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0)))
            Return FaltasDe(pks, New Date(Today.Year, 1, 1), New Date(Today.Year, 12, 31), False).Rows.Cast(Of DataRow).Select(
                Function(r) New DTOMunicipInfoPessoalAusencias With {.NumeroMunicipio = Txt(r("NumeroMunicipio")), .NIF = Txt(r("NIF")), .Data = CDate(r("Data")),
                                                                     .CodigoFalta = Txt(r("CodigoFalta")), .Falta = Txt(r("Falta")), .Dias = CDec(r("Dias")), .Horas = CDec(r("Horas"))}).ToList
        End Function

    End Class

End Namespace
