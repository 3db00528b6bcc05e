' Lets the user pick, from a caller-supplied set of additional months, those whose processed
' salaries should move to activity 519 for a fixed year. PopulateForm stores the months and the
' school and user settings, then fills the grid with one unticked row per month. The apply button
' collects the ticked rows and asks for confirmation. A Yes starts a background task that calls
' the service. Terminou then shows an exception, a list of validation errors, or success, and
' closes the form only on success.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Extenders
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web
Public Class JAlterarAtividade519

    Private sAuxilios As New AuxiliosService
    ''' <summary>
    ''' The fixed year appears in the form title and is sent to the service.
    ''' </summary>
    Private _Ano As Integer = 2026
    Private _IDEscola As Integer = 0
    Private _UtilizadorLOG As String = ""
    Private _NIFEscola As String = ""
    Private _EscolaContinente As Boolean = True
    Private _TratarDiasHorarioIncompleto As Boolean = True
    ''' <summary>
    ''' Keys are month ids, stored in each row's Tag. Values are the texts shown in the grid and in
    ''' the confirmation message.
    ''' </summary>
    Private _LMesesAdicionais As New Dictionary(Of Integer, String)
    Private _LMesesSelecionados As New List(Of Integer)
    Private _LErrosValidacao As New List(Of String)
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' While true, the select-all handler does nothing. It stays true from construction until the
    ''' grid has been filled.
    ''' </summary>
    Private Inicio As Boolean = True

    Public Overloads Sub PopulateForm(ByVal LMesesAdicionais As Dictionary(Of Integer, String))
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _NIFEscola = UserHelper.EscolaNIFEscola
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos
        _LMesesAdicionais = LMesesAdicionais
        Me.Text = "ALTERAR ATIVIDADE 519 - AGOSTO " & _Ano
        PreencheGrid()
    End Sub

    Private Sub PreencheGrid()
        Inicio = True
        DGMeses.Clear()
        For Each idMes As Integer In _LMesesAdicionais.Keys
            ' Column order is display text, then the select checkbox, starting unticked. Selection
            ' is mapped back to the month id through the Tag set next.
            DGMeses.Rows.Add(New Object() {_LMesesAdicionais(idMes), False})
            DGMeses.LastRow.Tag = idMes
        Next
        Inicio = False
    End Sub

    Private Sub chkTodos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTodos.CheckedChanged
        If Not Inicio Then
            For Each r As DataGridViewRow In DGMeses.Rows
                ' Copies the header box state onto every row, overwriting any ticks set row by
                ' row.
                r.Cells(dgtChkSelecionar.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub btnAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicar.Click
        If DGMeses.Rows.Count = 0 Then Exit Sub
        _LMesesSelecionados.Clear()
        For Each r As DataGridViewRow In DGMeses.Rows
            If CBool(r.Cells(dgtChkSelecionar.Name).Value) Then
                _LMesesSelecionados.Add(CInt(r.Tag))
            End If
        Next
        If _LMesesSelecionados.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum mês adicional para alterar")
            Exit Sub
        End If
        ' For example, ticked keys 9 and 10 with texts "A" and "B" give "A, B", in grid order.
        Dim mesesTexto As String = String.Join(", ", _LMesesSelecionados.Select(Function(m) _LMesesAdicionais(m)))
        Dim msg = "Vai alterar a atividade para 519 nos seguintes meses adicionais:" & vbNewLine &
                  vbNewLine &
                  " - " & mesesTexto & vbNewLine &
                  vbNewLine &
                  "Os vencimentos já processados nesses meses (exceto os que já estão na atividade 519) serão alterados, " &
                  "e as folhas de vencimento e a requisição de fundos desses meses serão recalculadas." & vbNewLine &
                  vbNewLine &
                  "Deseja continuar?"
        Dim myYesOrNoMessageBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Alterar Atividade 519",
            .ConteudoMensagem = msg
        }
        ' Ok runs only when the user clicks Yes. Otherwise nothing is sent.
        AddHandler myYesOrNoMessageBox.BotaoSimClicked, AddressOf Ok
        myYesOrNoMessageBox.ShowDialog()
    End Sub

    Private Sub Ok()
        ' AplicaAtividade runs as the asynchronous task and Terminou handles its result.
        StartAsyncTask(AddressOf AplicaAtividade, AddressOf Terminou, 300, "", Nothing)
    End Sub

    Private Sub AplicaAtividade()
        ' Cleared so an error from an earlier run does not stop this result from being reported.
        _ErroBarraProgresso = ""
        Try
            _LErrosValidacao = sAuxilios.AplicaAtividade519(_IDEscola, _Ano, _LMesesSelecionados,
                                                            _EscolaContinente, _TratarDiasHorarioIncompleto,
                                                            _UtilizadorLOG, _NIFEscola)
        Catch ex As Exception
            ' The exception text is kept for Terminou instead of being rethrown, and
            ' _LErrosValidacao keeps its earlier contents.
            _ErroBarraProgresso = ex.ToString()
        Finally
            ' In Finally, so the task is marked finished on both the success path and the
            ' exception path.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub Terminou()
        ' An exception takes priority over validation errors, and both take priority over success.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        ' A non-empty list means the service refused the change. The form stays open so the
        ' selection can be changed.
        If _LErrosValidacao.Count > 0 Then
            Dim msg = "Não foi possível recalcular porque:" & vbNewLine
            For i As Integer = 0 To _LErrosValidacao.Count - 1
                msg &= vbNewLine & " - " & _LErrosValidacao(i)
            Next
            Utils.MostraMessageBox("Validação de Dados", msg)
            Exit Sub
        End If

        Utils.MostraMessageBox("Alterar Atividade 519",
                               "Atividade alterada. Folhas de vencimento e requisição de fundos recalculadas com sucesso.")
        Me.Close()
        Me.Dispose()
    End Sub

End Class
