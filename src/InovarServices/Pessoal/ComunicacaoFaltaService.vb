Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>Absence and holiday requests: the days of one request share the notice group (Grupo).</summary>
    Public Class ComunicacaoFaltaService

        ''' <summary>One request: its days, type, reason and whether the lesson plan was handed.</summary>
        Public Class DTOGrupoComunicacaoFalta
            Public Property _Grupo As Integer
            Public Property _DiaInicio As Date
            ''' <summary>The type's key as text, "OUTRA" when the request names none.</summary>
            Public Property _TipoFalta As String
            Public Property _MotivoFalta As String
            Public Property _EntregouPlano As Boolean
            Public Property _ListaDias As New List(Of DTOComunicacaoFaltas)
        End Class

        ''' <summary>The person's requests with a day between the dates, newest group first; optionally only those with days still pending.</summary>
        Public Function GetComunicacaoFaltaPorGrupo(PKPessoal As Integer, DataInicio As Date, DataFim As Date, ApenasPorTratar As Boolean) As List(Of DTOGrupoComunicacaoFalta)
            Dim grupos As New List(Of DTOGrupoComunicacaoFalta)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM ComunicacaoFalta WHERE Fk_Funcionario = @p AND DATE(DiaFalta) BETWEEN @i AND @f ORDER BY Grupo DESC, DiaFalta",
                                           SQL.Parameter("@p", PKPessoal), SQL.Parameter("@i", DataInicio.Date), SQL.Parameter("@f", DataFim.Date)).Rows
                Dim dia = FaltasService.Comunicacao(r)
                Dim g = grupos.FirstOrDefault(Function(x) x._Grupo = dia._Grupo AndAlso dia._Grupo <> 0)
                If g Is Nothing Then
                    g = New DTOGrupoComunicacaoFalta With {._Grupo = dia._Grupo, ._DiaInicio = dia._DiaFaltaDate, ._TipoFalta = If(dia.FK_Falta = 0, "OUTRA", CStr(dia.FK_Falta)),
                                                           ._MotivoFalta = dia.Motivo_Falta, ._EntregouPlano = dia.Entregou_Plano}
                    grupos.Add(g)
                End If
                g._ListaDias.Add(dia)
            Next
            If ApenasPorTratar Then grupos = grupos.Where(Function(g) g._ListaDias.Exists(Function(d) d.Autorizacao_Falta = "P")).ToList
            Return grupos
        End Function

        ''' <summary>The first of these notices with an attachment and the attachment; (0, Nothing) when none.</summary>
        Public Function GetAnexoComunicacaoFalta(PKsComunicacaoFalta As List(Of Integer)) As Tuple(Of Integer, DTOAnexoFalta)
            Dim sN As New FaltasServiceNew
            For Each pk In sN.GetAnexoJustificacaoFalta_Comunicacao(PKsComunicacaoFalta)
                Return Tuple.Create(pk, sN.GetAnexoJustificacaoFalta_Comunicacao(pk))
            Next
            Return Tuple.Create(0, CType(Nothing, DTOAnexoFalta))
        End Function

        Public Function GetGrupoComunicacaoFalta(PKComunicacaoFalta As Integer) As Integer
            Dim t = SQL.Q(SQL.BdItem.Pessoal, "SELECT Grupo FROM ComunicacaoFalta WHERE PK_ComunicacaoFalta = @c", SQL.Parameter("@c", PKComunicacaoFalta))
            Return If(t.Rows.Count = 0, 0, FaltasService.Int(t.Rows(0), "Grupo"))
        End Function

        ''' <summary>Withdraws holiday requests: their notices are deleted.</summary>
        Public Sub DeletePedidoFerias(Pedidos As List(Of DTORegistoFaltasFuncionario), PKPessoal As Integer, LogUtilizadorIP As String)
            Dim sF As New FaltasService
            For Each p In Pedidos.Where(Function(x) x.FK_ComunicacaoFalta > 0 AndAlso x._FKPessoal = PKPessoal)
                sF.ApagaComunicacaoFalta(p.FK_ComunicacaoFalta, LogUtilizadorIP)
            Next
        End Sub

        ''' <summary>Tells a subscriber that the person made (or, with Cancelado, withdrew) a holiday or absence request.</summary>
        Public Sub EnviaEmailComunicacaoFaltas(PKPessoal As Integer, Datas As List(Of Date), EmailPara As String, NomeEscola As String, ServidorSMTP As String,
                                               LoginSMTP As String, PasswordSMTP As String, PortaSMTP As String, SSL As Boolean, EmailEscola As String,
                                               LogUtilizadorIP As String, NomeAmigavel As String, Cancelado As Boolean, PedidoFerias As Boolean,
                                               PedidoAusencia As Boolean, ResponderPara As String)
            Dim assunto = If(PedidoFerias, "Pedido de férias", "Pedido de ausência") & If(Cancelado, " cancelado", "")
            Call New FaltasService().EnviaEmail(PKPessoal, Datas, EmailPara, NomeEscola, ServidorSMTP, LoginSMTP, PasswordSMTP, PortaSMTP, SSL, EmailEscola, NomeAmigavel, assunto, "", ResponderPara)
        End Sub

    End Class

End Namespace
