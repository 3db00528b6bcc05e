' Turns one non-teaching staff member's absence records from a FaltasService into FaltaNaoDocente
' objects for display, and sends decisions on them back to the same service. LoadFrom reads one
' calendar year of records. It fills empty values with "--" and derives authorisation and decision
' labels. LoadFaltasDoMesmoGrupoRegistoFalta copies grouped records unchanged. GravaDespacho
' applies one decision to a list of entries.
Imports InovarServices

Public Class FaltasNaoDocenteLoader
    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService


    Public Function LoadFrom(ByVal PKPessoal As Integer, ByVal AnoCivil As Integer) As List(Of FaltaNaoDocente)
        LoadFrom = New List(Of FaltaNaoDocente)

        ' Records are read by calendar year, from 1 January to 31 December of AnoCivil, unlike the
        ' September-to-August window of FaltasDocenteLoader.
        Dim DInicioAno = New Date(AnoCivil, 1, 1)
        Dim DFimAno = New Date(AnoCivil, 12, 31)

        Dim ListaRegistosFaltas = ServicoFaltas.DaRegistosFaltasFuncionario(PKPessoal, DInicioAno, DFimAno)

        For Each DAtaAux In ListaRegistosFaltas
            ' Every display field defaults to "--" and takes the record's value only when that
            ' value is non-empty.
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
            ' With an authorisation date, Tipo_Autorizacao "A" becomes "Sim" and anything else
            ' becomes "Não"; with no date the label stays "--".
            If DAtaAux.Data_Autorizacao <> "" Then
                If DAtaAux.Tipo_Autorizacao = "A" Then
                    TipoAutorizacao = "Sim"
                Else
                    TipoAutorizacao = "Não"
                End If
            End If
            ' The decision label needs Data_Deferido. The rectify flag is tested after Deferido
            ' and wins, so a dated record with Deferido True and Rectificar True shows
            ' "Rectificar".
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

            ' Hours and half-day replace the teaching loader's tempos and second-fault fields, and
            ' no classification abbreviation or description is copied. An empty NomeFalta becomes
            ' "--", and DiaDaSemana is derived from DataFalta.
            LoadFrom.Add(
                New FaltaNaoDocente() With {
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
                    .NumeroHoras = DAtaAux.Horas,
                    .MeioDia = DAtaAux.Meio_Dia,
                    .MotivoFaltaCND = DAtaAux.Motivo_Falta,
                    .ObservacoesAutorizacao = DAtaAux.Observacoes_Autorizacao,
                    .ObservacoesDespacho = DAtaAux.InformServicos,
                    .TipoDespacho = TipoDespacho,
                    .RectificarRegistoFalta = DAtaAux.Rectificar_RegistoFalta,
                    .DataDespacho = DAtaAux.Data_Deferido,
                    .Descontou_Vencimento = DAtaAux.Descontou_Vencimento,
                    ._TemJustificacaoFalta = DAtaAux._TemJustificacaoFalta
                }
            )
        Next
    End Function


    ''' <summary>
    ''' Copies the records the service groups with this entry exactly as returned, without "--"
    ''' placeholders or derived labels; an empty service result yields an empty list.
    ''' </summary>
    Public Function LoadFaltasDoMesmoGrupoRegistoFalta(ByVal idFaltaFuncionario As Integer) As List(Of FaltaNaoDocente)

        LoadFaltasDoMesmoGrupoRegistoFalta = New List(Of FaltaNaoDocente)

        Dim ListaRegistosFaltas = ServicoFaltas.DaRegistosFaltasFuncionarioMesmoGrupo(idFaltaFuncionario)
        For Each DAtaAux In ListaRegistosFaltas
            LoadFaltasDoMesmoGrupoRegistoFalta.Add(
            New FaltaNaoDocente() With
            {.idFalta = DAtaAux.FK_Falta _
            , .idComunicacaoFalta = DAtaAux.FK_ComunicacaoFalta _
            , .idFaltaFuncionario = DAtaAux.PK_FaltaFuncionario _
            , .DataCriacaoComunicacao = DAtaAux.DataCriacao_Comunicacao _
            , .DataComunicacao = DAtaAux.Data_Comunicacao _
            , .DataAutorizacao = DAtaAux.Data_Autorizacao _
            , .DataFalta = DAtaAux.Data_Falta _
            , .TipoFalta = DAtaAux.NomeFalta _
            , .DiaDaSemana = DaDiaSemana(CDateMinha(DAtaAux.Data_Falta), True) _
            , .NumeroHoras = DAtaAux.Horas _
            , .MeioDia = DAtaAux.Meio_Dia _
            , .DataDespacho = DAtaAux.Data_Deferido}
            )
        Next
    End Function


    ''' <summary>
    ''' Sends the same decision, observations and rectify flag for all listed entries in one service
    ''' call, logged with the user and IP string.
    ''' </summary>
    Public Sub GravaDespacho(ByVal ListaIDFaltasFunc As List(Of Integer), ByVal Deferido As Boolean,
                             ByVal Observacoes As String,
                             ByVal RectificarFaltas As Boolean, ByVal LogUtilizadorIP As String)
        ServicoFaltas.DespachaListaFaltas(ListaIDFaltasFunc, Deferido, Observacoes, RectificarFaltas, LogUtilizadorIP)
    End Sub


    Public Function Save(ByVal falta As FaltaNaoDocente) As FaltaNaoDocente
        Return Nothing
    End Function

    Public Function Grava(ByVal falta As List(Of FaltaNaoDocente)) As List(Of FaltaNaoDocente)
        Return Nothing
    End Function

End Class
