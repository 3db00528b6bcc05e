Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosService

        ''' <summary>October 2014's CGA file of the school: every line takes the situation code 00 (MenuCGA's "S" button).</summary>
        Public Sub CreateCodigoCGA00_Outubro2014(LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroCGALinhas l JOIN FicheiroCGA f ON f.PK_FicheiroCGA = l.FK_FicheiroCGA SET l.Codigo_Situacao = '00', l._AlteracaoManual = 1 " &
                  "WHERE f.Fk_Escola = @e AND f.Ano = 2014 AND f.Mes = 10", SQL.Parameter("e", Global.Pessoal.UserHelper.IDDaEscola))
        End Sub

    End Class

End Namespace
