Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ContabilidadeService

        ''' <summary>True when the funds request is registered as paid in the cash sheet (it has a payment date).</summary>
        Public Function CheckReqFundosEstaPaga(PK_RequisicaoFundos As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM RequisicaoFundos WHERE PK_RequisicaoFundos = @q AND Data_Pagamento IS NOT NULL", SQL.Parameter("q", PK_RequisicaoFundos)).Rows(0)(0)) > 0
        End Function

        ''' <summary>The revenue note of a funds request and funding source (key 0 when there is none yet), carrying what a new one is made with.</summary>
        Public Function GetGuiaReceita(FF As Integer, NumeroRequisicao As Integer, Valor As Double, Activa As Boolean, Ano As Integer, IDEscola As Integer) As DALDTOs.DTOGuiaReceita
            Dim G As New DALDTOs.DTOGuiaReceita With {._FF = FF, ._NumeroRequisicao = NumeroRequisicao, ._Valor = Valor, ._Ano = Ano, ._IDEscola = IDEscola}
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_NotaReceita, NumeroGuia FROM NotasReceita WHERE FK_Escola = @e AND Ano = @a AND Numero_Requisicao = @n AND FF = @ff ORDER BY PK_NotaReceita LIMIT 1",
                           SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("n", NumeroRequisicao), SQL.Parameter("ff", FF))
            If dt.Rows.Count > 0 Then
                G._PKGuia = CInt(dt.Rows(0)(0))
                G._NumeroGuia = If(IsDBNull(dt.Rows(0)(1)), "", CStr(dt.Rows(0)(1)))
            End If
            Return G
        End Function

        ''' <summary>Saves a revenue note: creates it (key 0) with the request's value, or renumbers it.</summary>
        Public Sub GravaGuiaReceita(G As DALDTOs.DTOGuiaReceita)
            If G._PKGuia = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO NotasReceita (FK_Escola, Ano, Numero_Requisicao, FF, Valor, NumeroGuia) VALUES (@e, @a, @n, @ff, @v, @g)",
                      SQL.Parameter("e", G._IDEscola), SQL.Parameter("a", G._Ano), SQL.Parameter("n", G._NumeroRequisicao), SQL.Parameter("ff", G._FF), SQL.Parameter("v", G._Valor), SQL.Parameter("g", G._NumeroGuia))
            Else
                SQL.X(SQL.BdItem.Pessoal, "UPDATE NotasReceita SET NumeroGuia = @g WHERE PK_NotaReceita = @pk", SQL.Parameter("g", G._NumeroGuia), SQL.Parameter("pk", G._PKGuia))
            End If
        End Sub

    End Class

End Namespace
