Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>Overtime retroactives: the overtime of earlier processed months paid again at a new hourly pay (VencimentosHorasExtraRetroativos of the Pessoal database).</summary>
    Public Class RetroativosHorasExtraService

        ''' <summary>The years up to the given one in which the person has saved salaries, latest first.</summary>
        Public Shared Function GetAnosVencimentosProcessados(IDEscola As Integer, FK_Pessoal As Integer, AnoVencimento As Integer) As List(Of Integer)
            ' DISTINCT leaves one entry per year in which the person has any salary row at the
            ' school, up to and including AnoVencimento.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Ano FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano <= @ano ORDER BY Ano DESC",
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", AnoVencimento)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>The months of a year in which the person has saved salaries, with their names.</summary>
        Public Shared Function GetMesesVencimentosProcessadosDoAno(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer) As Dictionary(Of Integer, String)
            ' Hands off to UtilVencimentosService with the person's key as the last argument; this
            ' service adds no filtering of its own.
            Return New UtilVencimentosService().DaListaMesesParaConsultarVencimento(IDEscola, Ano, FK_Pessoal)
        End Function

        ''' <summary>
        ''' The overtime retroactive of an earlier month: the month's saved overtime lines, or a new
        ''' line with the hourly base then paid (the month's saved base pay) and now due.
        ''' </summary>
        Public Shared Function GetValoresRetroHorasExtra(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, AnoVencimento As Integer, MesVencimento As Integer,
                                                         IndiceAtual As Integer, VencimentoBase As Double) As List(Of DTOHExtraRetroativoMes)
            ' A saved retroactive is keyed by the earlier month it corrects and by the salary
            ' month that pays it. This is the same six-value key GravaRetroativosHorasExtra
            ' deletes on.
            Dim gravados = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM VencimentosHorasExtraRetroativos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND AnoRetroativo = @ano AND MesRetroativo = @mes AND AnoVencimento = @anov AND MesVencimento = @mesv",
                                 SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("anov", AnoVencimento), SQL.Parameter("mesv", MesVencimento))
            ' Saved lines are returned as stored. The stored VencimentoAtual is used, not the
            ' VencimentoBase passed in, so a change to the base pay needs the line saved again.
            If gravados.Rows.Count > 0 Then
                Return gravados.Rows.Cast(Of DataRow)().Select(Function(r) New DTOHExtraRetroativoMes With {._PKVencHoraExtraRetroativo = CInt(r("PK_VencimentosHorasExtraRetroativos")),
                    ._AnoRetroativo = Ano, ._MesRetroativo = Mes, ._NomeMesRetroativo = New UtilVencimentosService().DaNomeMesVencimento(Mes, False, False), ._IndiceAnterior = VencimentosService.Inteiro(r("IndiceAnterior")),
                    ._VencAtual = VencimentosService.Numero(r("VencimentoAtual")), ._NumHoras = VencimentosService.Numero(r("NumHoras")), ._ValorRecebido = VencimentosService.Numero(r("ValorRecebido")),
                    ._ValorRetroativo = VencimentosService.Numero(r("ValorRetroativo"))}).ToList()
            End If
            ' Takes the highest Indice among the person's salary rows of that earlier month. This
            ' becomes the line's previous index.
            Dim mesGravado = SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Indice) FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes",
                                   SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
            ' An unsaved line holds one entry with the earlier month, its name, the previous index
            ' and today's base pay. Hours, amount received and retroactive value are left for the
            ' caller to fill before saving.
            Return New List(Of DTOHExtraRetroativoMes) From {New DTOHExtraRetroativoMes With {._AnoRetroativo = Ano, ._MesRetroativo = Mes,
                ._NomeMesRetroativo = New UtilVencimentosService().DaNomeMesVencimento(Mes, False, False), ._IndiceAnterior = VencimentosService.Inteiro(mesGravado.Rows(0)(0)), ._VencAtual = VencimentoBase}}
        End Function

        ''' <summary>Saves the overtime retroactives of a salary month, replacing those saved for the same earlier months.</summary>
        Public Shared Sub GravaRetroativosHorasExtra(Lista As List(Of DTOHExtraRetroativoMes), FK_Pessoal As Integer, IDEscola As Integer, AnoVencimento As Integer, MesVencimento As Integer, LogUtilizadorIP As String)
            ' Each entry is saved by deleting any row with the same school, person, earlier month
            ' and salary month, then inserting anew. Saving the same list twice therefore leaves
            ' one row per earlier month. The user value is stored in EnderecoIP.
            For Each d In Lista
                SQL.X(SQL.BdItem.Pessoal, "DELETE FROM VencimentosHorasExtraRetroativos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND AnoRetroativo = @ano AND MesRetroativo = @mes AND AnoVencimento = @anov AND MesVencimento = @mesv;" &
                      "INSERT INTO VencimentosHorasExtraRetroativos (FK_Escola, FK_Pessoal, AnoVencimento, MesVencimento, AnoRetroativo, MesRetroativo, IndiceAnterior, VencimentoAtual, NumHoras, ValorRecebido, ValorRetroativo, EnderecoIP) " &
                      "VALUES (@escola, @pessoa, @anov, @mesv, @ano, @mes, @indice, @venc, @horas, @recebido, @retro, @ip)",
                      SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", d._AnoRetroativo), SQL.Parameter("mes", d._MesRetroativo),
                      SQL.Parameter("anov", AnoVencimento), SQL.Parameter("mesv", MesVencimento), SQL.Parameter("indice", d._IndiceAnterior), SQL.Parameter("venc", d._VencAtual),
                      SQL.Parameter("horas", d._NumHoras), SQL.Parameter("recebido", d._ValorRecebido), SQL.Parameter("retro", d._ValorRetroativo), SQL.Parameter("ip", LogUtilizadorIP))
            Next
        End Sub

    End Class

End Namespace
