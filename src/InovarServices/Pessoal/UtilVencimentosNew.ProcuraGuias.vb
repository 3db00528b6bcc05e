Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosNew

        ''' <summary>Every deduction slip with a number (any school, year and funding source), its year in _GuiaExportadaIGEFENoMes, where JProcurarGuias shows and corrects it.</summary>
        Public Function FindGuiaPorNumero(Numero As Integer) As List(Of DALDTOs.DTOGuiaDescontoVencimento)
            Dim L = UtilVencimentosFolhas.Guias("g.NumeroGuia = @numero", SQL.Parameter("numero", Numero))
            For Each g In L
                g._GuiaExportadaIGEFENoMes = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Ano FROM GuiasDescontoVencimento WHERE PK_GuiaDescontoVencimento = @pk", SQL.Parameter("pk", g.PK_GuiaDescontoVencimento)).Rows(0)(0))
            Next
            Return L
        End Function

        ''' <summary>Moves a slip to another year and slip date.</summary>
        Public Sub Save_Ano_Data_Guia(PKGuia As Integer, Ano As Integer, DataGuia As Date, Utilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE GuiasDescontoVencimento SET Ano = @ano, DataGuia = @data, Utilizador = @user WHERE PK_GuiaDescontoVencimento = @pk",
                  SQL.Parameter("ano", Ano), SQL.Parameter("data", DataGuia), SQL.Parameter("user", Utilizador), SQL.Parameter("pk", PKGuia))
        End Sub

    End Class

End Namespace
