Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosNew

        ''' <summary>Every deduction slip with a number (any school, year and funding source).</summary>
        Public Function FindGuiaPorNumero(Numero As Integer) As List(Of DALDTOs.DTOGuiaDescontoVencimento)
            Return UtilVencimentosFolhas.Guias("g.NumeroGuia = @numero", SQL.Parameter("numero", Numero))
        End Function

        ''' <summary>Moves a slip to another year and slip date.</summary>
        Public Sub Save_Ano_Data_Guia(PKGuia As Integer, Ano As Integer, DataGuia As Date, Utilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE GuiasDescontoVencimento SET Ano = @ano, DataGuia = @data, Utilizador = @user WHERE PK_GuiaDescontoVencimento = @pk",
                  SQL.Parameter("ano", Ano), SQL.Parameter("data", DataGuia), SQL.Parameter("user", Utilizador), SQL.Parameter("pk", PKGuia))
        End Sub

    End Class

End Namespace
