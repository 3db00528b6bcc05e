Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosNew

        ''' <summary>The rubrics of the old salary table (TabelaRubrica.Extinta_Julho2025) when the month is July 2025 or later; none before.</summary>
        Public Function GetRubricasNaoExistemAposJulho2025_ID(Ano As Integer, Mes As Integer) As List(Of Integer)
            If Ano * 100 + Mes < 202507 Then Return New List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE Extinta_Julho2025 = 1").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
        End Function

        ''' <summary>The log of a month's funds request of a funding source, newest first.</summary>
        Public Function GetRequisicaoFundosLOG(Ano As Integer, Mes As Integer, FF As Integer) As List(Of DALDTOs.DTOVencimentoLog)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Tipo_Log, Data_Log, Nome_Utilizador, Endereco_IP FROM RequisicaoFundos_Log WHERE Ano = @a AND Mes = @m AND FF = @ff ORDER BY Data_Log DESC, PK_RequisicaoFundos_Log DESC",
                         SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)).Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOVencimentoLog With {
                             .Tipo_Log = CStr(r(0)), .Data_Log = CDate(r(1)).ToString("dd-MM-yyyy HH:mm"), .Nome_Utilizador = If(IsDBNull(r(2)), "", CStr(r(2))), .Endereco_IP = If(IsDBNull(r(3)), "", CStr(r(3)))}).ToList
        End Function

    End Class

End Namespace
