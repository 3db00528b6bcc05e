' Turns one staff member's absence records from a FaltasService into FaltaDocente objects for
' display, and sends decisions on those records back to the same service. LoadFrom fetches the
' records inside one school-year window. It replaces empty values with "--" and derives readable
' authorisation and decision labels. LoadFaltasDoMesmoGrupoRegistoFalta copies the records grouped
' with one absence entry as they are. GravaDespacho forwards a single decision for several entries
' at once.
Imports InovarServices

Public Class FaltasDocenteLoader
    ''' <summary>
    ''' One service instance per loader is shared by all its methods, and each call goes straight to
    ''' it; nothing is cached here.
    ''' </summary>
    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService

    ''' <summary>
    ''' The result is built by assigning to the function name, so an empty service result gives an
    ''' empty list rather than Nothing.
    ''' </summary>
    Public Function LoadFrom(ByVal PKPessoal As Integer, ByVal AnoLectivo As Integer) As List(Of FaltaDocente)
        LoadFrom = New List(Of FaltaDocente)

        ' The window covers a school year: for AnoLectivo N it runs from 1 September of N to 31
        ' August of N+1, and both ends are passed to the service as bounds.
        Dim DInicioAno = New Date(AnoLectivo, 9, 1)
        Dim DFimAno = New Date(AnoLectivo + 1, 8, 31)

        Dim ListaRegistosFaltas = ServicoFaltas.DaRegistosFaltasFuncionario(PKPessoal, DInicioAno, DFimAno)

        For Each DAtaAux In ListaRegistosFaltas
            ' Each display field starts as "--" and is replaced only when the record holds a
            ' non-empty value, so blank entries show the placeholder.
            Dim DataCriacaoComunicacao As String = "--"
            Dim DataComunicacao As String = "--"
            Dim TipoAutorizacao As String = "--"
            Dim TipoDespacho As String = "--"

            If DAtaAux.DataCriacao_Comunicacao <> "" Then
                DataCriacaoComunicacao = DAtaAux.DataCriacao_Comunicacao
            End If
            If DAtaAux.Data_Comunicacao <> "" Then
                DataComunicacao = DAtaAux.Data_Comunicacao
            End If
            ' The authorisation label is set only once an authorisation date exists:
            ' Tipo_Autorizacao "A" gives "Sim" and any other value gives "Não"; without a date it
            ' stays "--".
            If DAtaAux.Data_Autorizacao <> "" Then
                If DAtaAux.Tipo_Autorizacao = "A" Then
                    TipoAutorizacao = "Sim"
                Else
                    TipoAutorizacao = "Não"
                End If
            End If

            ' The decision label likewise needs Data_Deferido. Rectificar_RegistoFalta is checked
            ' last and overrides the outcome, so a record with a date, Deferido False and
            ' Rectificar True ends as "Rectificar".
            If DAtaAux.Data_Deferido <> "" Then
                If DAtaAux.Deferido Then
                    TipoDespacho = "Deferido"
                Else
                    TipoDespacho = "Indeferido"
                End If
                If DAtaAux.Rectificar_RegistoFalta Then
                    TipoDespacho = "Rectificar"
                End If
            End If

            ' TipoFalta also falls back to "--" when the name is empty, while DataAutorizacao,
            ' DataFalta and DataDespacho are copied without placeholders. DiaDaSemana is derived
            ' from DataFalta through CDateMinha and DaDiaSemana.
            LoadFrom.Add(
                New FaltaDocente() With
                {
                    .idFalta = DAtaAux.FK_Falta,
                    .idComunicacaoFalta = DAtaAux.FK_ComunicacaoFalta,
                    .idFaltaFuncionario = DAtaAux.PK_FaltaFuncionario,
                    .DataCriacaoComunicacao = DataCriacaoComunicacao,
                    .DataComunicacao = DataComunicacao,
                    .TipoAutorizacao = TipoAutorizacao,
                    .DataAutorizacao = DAtaAux.Data_Autorizacao,
                    .DataFalta = DAtaAux.Data_Falta,
                    .TipoFalta = If(DAtaAux.NomeFalta = "", "--", DAtaAux.NomeFalta),
                    .DiaDaSemana = DaDiaSemana(CDateMinha(DAtaAux.Data_Falta), True),
                    .NumeroTempos = DAtaAux.Tempos,
                    .SegundaFaltaDoDia = DAtaAux.Falta_SegDia,
                    .MotivoFaltaCD = DAtaAux.Motivo_Falta,
                    .ObservacoesAutorizacao = DAtaAux.Observacoes_Autorizacao,
                    .ObservacoesDespacho = DAtaAux.InformServicos,
                    .TipoDespacho = TipoDespacho,
                        .RectificarRegistoFalta = DAtaAux.Rectificar_RegistoFalta,
                        .DataDespacho = DAtaAux.Data_Deferido,
                        .Descontou_Vencimento = DAtaAux.Descontou_Vencimento,
                    ._AbreviaturaClassifFalta = DAtaAux._ClassificacaoFaltaSigla,
                    ._DescricaoClassifFalta = DAtaAux._ClassificacaoFaltaDescricao,
                    ._TemJustifFalta = DAtaAux._TemJustificacaoFalta
                }
                )
        Next
    End Function


    ''' <summary>
    ''' Loads the records the service groups with the given absence entry. Unlike LoadFrom, fields
    ''' are copied raw, with no "--" placeholders and no authorisation or decision labels, and the
    ''' list is never Nothing.
    ''' </summary>
    Public Function LoadFaltasDoMesmoGrupoRegistoFalta(ByVal idFaltaFuncionario As Integer) As List(Of FaltaDocente)

        LoadFaltasDoMesmoGrupoRegistoFalta = New List(Of FaltaDocente)

        Dim ListaRegistosFaltas = ServicoFaltas.DaRegistosFaltasFuncionarioMesmoGrupo(idFaltaFuncionario)
        For Each DAtaAux In ListaRegistosFaltas
            LoadFaltasDoMesmoGrupoRegistoFalta.Add(
            New FaltaDocente() With
            {.idFalta = DAtaAux.FK_Falta _
            , .idComunicacaoFalta = DAtaAux.FK_ComunicacaoFalta _
            , .idFaltaFuncionario = DAtaAux.PK_FaltaFuncionario _
            , .DataCriacaoComunicacao = DAtaAux.DataCriacao_Comunicacao _
            , .DataComunicacao = DAtaAux.Data_Comunicacao _
            , .DataAutorizacao = DAtaAux.Data_Autorizacao _
            , .DataFalta = DAtaAux.Data_Falta _
            , .TipoFalta = DAtaAux.NomeFalta _
            , .DiaDaSemana = DaDiaSemana(CDateMinha(DAtaAux.Data_Falta), True) _
            , .NumeroTempos = DAtaAux.Tempos _
            , .SegundaFaltaDoDia = DAtaAux.Falta_SegDia _
            , .DataDespacho = DAtaAux.Data_Deferido}
            )
        Next
    End Function

    ''' <summary>
    ''' Applies one decision (deferred or not, observations, rectify flag) to every listed entry in
    ''' a single service call, together with the user and IP log string.
    ''' </summary>
    Public Sub GravaDespacho(ByVal ListaIDFaltasFunc As List(Of Integer), ByVal Deferido As Boolean,
                                 ByVal Observacoes As String,
                                 ByVal RectificarFaltas As Boolean, ByVal LogUtilizadorIP As String)
        ServicoFaltas.DespachaListaFaltas(ListaIDFaltasFunc, Deferido, Observacoes, RectificarFaltas, LogUtilizadorIP)
    End Sub


    Public Function Save(ByVal falta As FaltaDocente) As FaltaDocente
        Return Nothing
    End Function

    Public Function Grava(ByVal falta As List(Of FaltaDocente)) As List(Of FaltaDocente)
        Return Nothing
    End Function

End Class
