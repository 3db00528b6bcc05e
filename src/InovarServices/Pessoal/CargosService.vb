Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The school's table of teaching-staff posts (CargosSituacaoDocente): the official posts (valid from AnoInicio to AnoFim)
    ''' and those the school adds, each exported as an official code. TabCargosEscola/JEditarCargoEscola keep it; JCargo and
    ''' JMigrarCargos assign its posts to staff (PessoalCargos.FK_Cargo).
    ''' </summary>
    Partial Public Class CargosService

        Private Const Campos As String = "PKCargoSitucaoPD, COALESCE(CodCargo, '0') AS CodCargo, COALESCE(CargoSituacao, '') AS CargoSituacao, " &
                                         "COALESCE(DescricaoEscola, '') AS DescricaoEscola, RegistoManual, Inativo"

        Private Shared Function Le(dt As DataTable) As List(Of DTOCargosDocente)
            Return dt.Rows.Cast(Of DataRow)().Select(Function(r) New DTOCargosDocente(CInt(r("PKCargoSitucaoPD")), CStr(r("CodCargo")), CStr(r("CargoSituacao")),
                                                         CStr(r("DescricaoEscola")), CBool(r("RegistoManual")), CBool(r("Inativo")))).ToList()
        End Function

        ''' <summary>
        ''' The posts valid in the year (official ones within their years, the school's own always), ordered by description;
        ''' with ApenasAtivos only those still offered (a new assignment in JCargo, the table in TabCargosEscola).
        ''' </summary>
        Public Function GetListaCargosSituacaoDocente(Ano As Integer, ApenasAtivos As Boolean) As List(Of DTOCargosDocente)
            Return Le(SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Campos & " FROM CargosSituacaoDocente WHERE (RegistoManual = 1 OR (COALESCE(AnoInicio, 0) <= @a AND COALESCE(AnoFim, 9999) >= @a)) " &
                                                "AND (@s = 0 OR Inativo = 0) ORDER BY DescricaoEscola, PKCargoSitucaoPD", SQL.Parameter("a", Ano), SQL.Parameter("s", If(ApenasAtivos, 1, 0))))
        End Function

        ''' <summary>The official posts valid in the year, one per code: what a school's post can be exported as (JEditarCargoEscola).</summary>
        Public Function GetListaCargosSituacaoDocenteParaEquivalencia(Ano As Integer) As List(Of DTOCargosDocente)
            Return Le(SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Campos & " FROM CargosSituacaoDocente c WHERE RegistoManual = 0 AND COALESCE(AnoInicio, 0) <= @a AND COALESCE(AnoFim, 9999) >= @a " &
                                                "AND PKCargoSitucaoPD = (SELECT MIN(d.PKCargoSitucaoPD) FROM CargosSituacaoDocente d WHERE d.RegistoManual = 0 AND d.CodCargo = c.CodCargo) " &
                                                "ORDER BY CargoSituacao", SQL.Parameter("a", Ano)))
        End Function

        ''' <summary>Whether another post (not PKCargo) already has this description.</summary>
        Public Function CheckJaExisteCargo(PKCargo As Integer, Descricao As String) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM CargosSituacaoDocente WHERE TRIM(DescricaoEscola) = TRIM(@d) AND PKCargoSitucaoPD <> @pk AND Inativo = 0 LIMIT 1",
                         SQL.Parameter("d", If(Descricao, "")), SQL.Parameter("pk", PKCargo)).Rows.Count > 0
        End Function

        ''' <summary>The staff holding the post in some year, as "process - name (year)" lines.</summary>
        Public Function CheckJaExisteCargoAssociado(PKCargo As Integer) As List(Of String)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT CONCAT(COALESCE(p.Numproc, 0), ' - ', COALESCE(p.Nome, ''), ' (', COALESCE(c.Ano_Lectivo, ''), ')') FROM PessoalCargos c " &
                         "JOIN Pessoal p ON p.PK_Pessoal = c.IDFuncionario WHERE c.FK_Cargo = @pk ORDER BY p.Nome, c.Ano_Lectivo", SQL.Parameter("pk", PKCargo)).
                Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToList()
        End Function

        ''' <summary>
        ''' Saves the post (new when PKCargoSitucaoPD is 0, then as a school post); the DTO's key is left as given, since the
        ''' caller tells a new post by it after saving.
        ''' </summary>
        Public Function SaveCargoSituacaoDocente(Cargo As DTOCargosDocente, LogUtilizadorIP As String) As Integer
            If Cargo.PKCargoSitucaoPD = 0 Then
                Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO CargosSituacaoDocente (CodCargo, CargoSituacao, DescricaoEscola, RegistoManual, Inativo, UltimaAlteracao) " &
                                  "VALUES (@c, @s, @d, 1, @i, @l); SELECT LAST_INSERT_ID();", SQL.Parameter("c", Cargo.CodCargo), SQL.Parameter("s", Cargo.CargoSituacao),
                                  SQL.Parameter("d", Cargo._DescricaoEscola), SQL.Parameter("i", Cargo._Inativo), SQL.Parameter("l", LogUtilizadorIP)).Rows(0)(0))
            End If
            SQL.Q(SQL.BdItem.Pessoal, "UPDATE CargosSituacaoDocente SET CodCargo = @c, CargoSituacao = @s, DescricaoEscola = @d, Inativo = @i, UltimaAlteracao = @l WHERE PKCargoSitucaoPD = @pk",
                  SQL.Parameter("c", Cargo.CodCargo), SQL.Parameter("s", Cargo.CargoSituacao), SQL.Parameter("d", Cargo._DescricaoEscola), SQL.Parameter("i", Cargo._Inativo),
                  SQL.Parameter("l", LogUtilizadorIP), SQL.Parameter("pk", Cargo.PKCargoSitucaoPD))
            Return Cargo.PKCargoSitucaoPD
        End Function

        ''' <summary>Deletes a school's own post (official ones stay).</summary>
        Public Sub DeleteCargoSituacaoDocente(PKCargo As Integer, LogUtilizadorIP As String)
            SQL.Q(SQL.BdItem.Pessoal, "DELETE FROM CargosSituacaoDocente WHERE PKCargoSitucaoPD = @pk AND RegistoManual = 1", SQL.Parameter("pk", PKCargo))
        End Sub

    End Class

End Namespace
