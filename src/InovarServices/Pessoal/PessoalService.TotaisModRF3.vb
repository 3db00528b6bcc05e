Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>
        ''' The staff counts of the Mod. RF3: row 0 the teachers, row 1 the non-teaching staff paid in the month from the
        ''' funding source; columns: all of them, those with a CGA, an SS and an ADSE deduction.
        ''' </summary>
        Public Function GetTotalFuncionariosModRF3(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As DataTable
            Dim Com = Function(Nome As String) "COUNT(DISTINCT IF(EXISTS(SELECT 1 FROM VencimentosDescontos x JOIN Descontos d ON d.PK_Desconto = x.FK_Desconto " &
                                               "WHERE x.FK_Vencimento = v.PK_Vencimento AND d.Desconto = '" & Nome & "'), v.FK_Pessoal, NULL)) AS " & Nome
            Dim Contagem = Function(Docente As String) "SELECT COUNT(DISTINCT v.FK_Pessoal) AS Total, " & Com("CGA") & ", " & Com("SS") & ", " & Com("ADSE") & ", " & "'" & Docente & "' AS Ordem " &
                                                        "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff AND IFNULL(p.Docente, 'N') = '" & Docente & "'"
            Return SQL.Q(SQL.BdItem.Pessoal, Contagem("S") & " UNION ALL " & Contagem("N") & " ORDER BY Ordem DESC",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF))
        End Function

    End Class

End Namespace
