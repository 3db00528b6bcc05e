' Drives the review of an employee's data-update request. It loads the lookup combos, with
' district, municipality and parish cascading while Inicio is False. It lists the fields whose
' values changed and the training actions that have attached documents, opens attachments on
' double-click, and then accepts or refuses the request. FillDGAccoesFormacao fills
' _LdtoAnexosFormacaoParaAceitar, which FillCamposAtualizar checks to add an extra attachments
' row, so it must run first. Accepting collects the ticked rows and saves them through
' TrataPedido, which raises GravouDados(True). Refusing goes through the JRecusouPedido dialog,
' whose Gravou event raises GravouDados(False).
Imports System.Drawing
Imports System.Linq
Imports Gizmox.WebGUI.Forms
Imports InovarDiretorApi
Imports InovarMais.Core.Shared
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarServices.Pessoal.AtualizacaoDadosService

Partial Public Class ctrAtualizacaoDados
	Inherits UserControlWithAnoLectivo


#Region "Anexos"

#End Region

#Region "CastDTos"
    ' conterá a lista com os estados civis que o sistema dispõe
    ' conterá a lista com os tipos de identificação que o sistema dispõe
    ' conterá a lista com os Distritos que o sistema dispõe
    ' conterá a lista com os concelhos que o sistema dispõe
    ' conterá a lista com as freguesias que o sistema dispõe

#End Region


    ''' <summary>
    ''' Preenche a datagrid das accoes de formação
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillDGAccoesFormacao()

        ' Vejo se existem anexos assicioados
        Dim Anexos As List(Of DTOAnexoFalta) = sAtualDados.GetAnexosCurriculosAtualizacaoDados_ApenasConsulta(Me._FKPedidoAtualizacao)
        ' With no attachments for the request, the method returns before clearing the grid, so no
        ' training action is listed at all.
        If Anexos.Count = 0 Then
            Exit Sub
        End If

        ' Only the actions whose PK_RegBioAccaoFormacao matches an attachment's _PKAnexo become
        ' rows; every other action is skipped.
        Dim dto = Me.ServicoPessoal.DaListaPessoalAccaoFormacao(Me._IdFuncionario)
        Me.DGAccoesFormacao.Clear()
        For Each m In dto
            ' verifico se tenho currículo associado
            Dim id_regbio As Integer = m.PK_RegBioAccaoFormacao

            ' If several attachments share the same key, FirstOrDefault below keeps only the first
            ' one.
            If Anexos.Exists(Function(x) x._PKAnexo = id_regbio) Then
                ' Guardo na lista dos que posso aceitar ou recusar
                Dim dtoAnexo = Anexos.FirstOrDefault(Function(x) x._PKAnexo = id_regbio)
                ' This list only grows here; FillCamposAtualizar counts it and TrataPedido sends
                ' it when the request is accepted.
                Me._LdtoAnexosFormacaoParaAceitar.Add(dtoAnexo)

                ' The attachment column shows this fixed text; the document itself is opened by
                ' double-clicking the row.
                Dim str As String = "..."
                Me.DGAccoesFormacao.Rows.Add(m.Ano, m.Formacao, str, m.Horas, m.Creditos, m.PK_RegBioAccaoFormacao)

                ' adiciono o anexo que esta relacionado com este ano deste funcionario
                DGAccoesFormacao.LastRow.Tag = dtoAnexo
                ' The tooltip goes on the whole column, so it is set again for every matched row.
                Me.DGAccoesFormacao.Columns(Me.dgtAnexosAccao.Name).ToolTipText = "Anexo"
            End If
        Next

        ' Wrapping lets long course names span several lines, and AutoResizeRows then grows each
        ' row to fit its text.
        Me.DGAccoesFormacao.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Me.DGAccoesFormacao.AutoResizeRows()

    End Sub

    ''' <summary>
    ''' Permite visualizar o documento (Currículo) guardado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DGAccoesFormacao_CellDoubleClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGAccoesFormacao.CellDoubleClick
        ' Index -1 is the column header, which has no attachment Tag.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        ' Reads the Tag of CurrentRow, which the double-click has just selected, and expects a
        ' DTOAnexoFalta stored by FillDGAccoesFormacao.
        Dim dtoAnexo As DTOAnexoFalta = DGAccoesFormacao.CurrentRow.Tag
        Me.LeDocumento(dtoAnexo)
    End Sub


    Private Sub chkIsentoIRS_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkIsentoIRS.CheckedChanged
        ' The income-type choice applies only to exempt employees, so it is shown only while the
        ' box is ticked.
        cmbTipoRendimentoIRS.Visible = chkIsentoIRS.Checked
    End Sub


    Private Sub CarregaComboBoxes()
        '##########################################################################
        '# Carrega os combos com as respectivas opções                            #
        '# que o sistema tem disponíveis                                          #
        '##########################################################################

        ' Preenchimento dos estados Civis
        Dim dtIdnt As New DataTable
        ' This ID/Descricao schema is copied for each combo, so every combo is bound to its own
        ' table.
        dtIdnt.Columns.Add("ID", GetType(Integer))
        dtIdnt.Columns.Add("Descricao", GetType(String))
        dtIdnt.AcceptChanges()
        Dim NewDT As DataTable = dtIdnt.Copy

        Me._ListaEstadosCivis = Me.ServicoComboBox.DaListaEstadosCivis()
        For Each mx In Me._ListaEstadosCivis
            Dim strDesCombo As String = mx.Descricao
            ' Whitespace-only extras are ignored; for example, Descricao "X" with _DescricaoExtra
            ' "Y" is shown as "X (Y)".
            If Trim(mx._DescricaoExtra) <> "" Then
                strDesCombo &= " (" & mx._DescricaoExtra & ")"
            End If
            NewDT.Rows.Add(mx.PK_EstadoCivil, strDesCombo)
            NewDT.AcceptChanges()
        Next
        Me.CmbEstadoCivil.DataSource = NewDT.DefaultView
        Me.CmbEstadoCivil.DisplayMember = "Descricao"
        Me.CmbEstadoCivil.ValueMember = "ID"
        Me.CmbEstadoCivil.SelectedItem = 0

        ' Preenchimento dos Tipos de Identificação
        Dim dtTipIdent As DataTable = dtIdnt.Copy
        ' The fetched lists are also kept in fields, not only copied into the tables.
        Me._ListaTipoIdentificacao = Me.ServicoComboBox.DaListaTipoIdentificacao()
        For Each m In Me._ListaTipoIdentificacao
            dtTipIdent.Rows.Add(m.PK_ME_TipoIdentificacao, m.Descricao)
            dtTipIdent.AcceptChanges()
        Next
        Me.CmbTipoIdentificacao.DataSource = dtTipIdent.DefaultView
        Me.CmbTipoIdentificacao.DisplayMember = "Descricao"
        Me.CmbTipoIdentificacao.ValueMember = "ID"
        Me.CmbTipoIdentificacao.SelectedItem = -1


        ' Preenchimento dos Distritos
        Dim dtDistrito As DataTable = dtIdnt.Copy
        Me._ListaDistritos = Me.ServicoComboBox.DaListaDistritos()
        For Each m In Me._ListaDistritos
            dtDistrito.Rows.Add(m.PK_Distrito, m.Distrito)
            dtDistrito.AcceptChanges()
        Next
        Me.CmbDistrito.DataSource = dtDistrito.DefaultView
        Me.CmbDistrito.DisplayMember = "Descricao"
        Me.CmbDistrito.ValueMember = "ID"
        Me.CmbDistrito.SelectedItem = -1

        ' A fixed two-row table gives the yes/no combo the values 1 = "Sim" and 2 = "Não".
        Dim dtsimnao As DataTable = dtIdnt.Copy
        dtsimnao.Rows.Add(1, "Sim")
        dtsimnao.Rows.Add(2, "Não")
        dtsimnao.AcceptChanges()
        Me.CmbDeclaranteDeficiente.DataSource = dtsimnao.DefaultView
        Me.CmbDeclaranteDeficiente.DisplayMember = "Descricao"
        Me.CmbDeclaranteDeficiente.ValueMember = "ID"
        Me.CmbDeclaranteDeficiente.SelectedItem = -1

        ' Here ID is a String column because it holds the dictionary keys returned for income
        ' types.
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        ' Each dictionary key becomes the combo value and its entry becomes the displayed text;
        ' the list is always requested for 2013.
        Dim dict = (New IRSService).GetListaTiposRendimentosIRS(2013)
        For Each item In dict.Keys
            dt.Rows.Add(item, dict(item))
        Next

        Me.cmbTipoRendimentoIRS.DataSource = dt.DefaultView
        Me.cmbTipoRendimentoIRS.DisplayMember = "Descricao"
        Me.cmbTipoRendimentoIRS.ValueMember = "ID"
        Me.cmbTipoRendimentoIRS.SelectedItem = -1
    End Sub


    ''' <summary>
    ''' Always refreshes _ListaConcelhos for the given district; the combo is rebuilt only when
    ''' PreencheCombo is True, so False just loads the list.
    ''' </summary>
    Private Sub CarregaComboConcelhos(IDDistrito As Integer, PreencheCombo As Boolean)
        Me._ListaConcelhos = Me.ServicoComboBox.DaListaConcelhos(IDDistrito)

        If PreencheCombo Then
            Dim dtConcelho As New DataTable
            dtConcelho.Columns.Add("ID", GetType(Integer))
            dtConcelho.Columns.Add("Descricao", GetType(String))
            dtConcelho.AcceptChanges()

            For Each m In Me._ListaConcelhos
                dtConcelho.Rows.Add(m.PK_Concelho, m.Concelho)
                dtConcelho.AcceptChanges()
            Next
            Me.CmbConcelho.DataSource = dtConcelho.DefaultView
            Me.CmbConcelho.DisplayMember = "Descricao"
            Me.CmbConcelho.ValueMember = "ID"
            ' Leaving no municipality selected means no parish list is loaded until the user picks
            ' one.
            Me.CmbConcelho.SelectedIndex = -1
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as CarregaComboConcelhos, one level down: the parish list is always refreshed
    ''' and the combo only when PreencheCombo is True.
    ''' </summary>
    Private Sub CarregaComboFreguesias(IDConcelho As Integer, PreencheCombo As Boolean)
        Me._ListaFreguesias = Me.ServicoComboBox.DaListaFreguesias(IDConcelho)
        If PreencheCombo Then
            Dim dtFreguesia As New DataTable
            dtFreguesia.Columns.Add("ID", GetType(Integer))
            dtFreguesia.Columns.Add("Descricao", GetType(String))
            dtFreguesia.AcceptChanges()

            For Each m In Me._ListaFreguesias
                dtFreguesia.Rows.Add(m.PK_Freguesia, m.Freguesia)
                dtFreguesia.AcceptChanges()
            Next
            Me.CmbFreguesia.DataSource = dtFreguesia.DefaultView
            Me.CmbFreguesia.DisplayMember = "Descricao"
            Me.CmbFreguesia.ValueMember = "ID"
            Me.CmbFreguesia.SelectedIndex = -1
        End If
    End Sub

    Private Sub CmbDistrito_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbDistrito.SelectedValueChanged
        ' While Inicio is True, changes made in code do not cascade; otherwise a new district
        ' rebuilds the municipality combo and clears its selection.
        If Me.CmbDistrito.SelectedItem Is Nothing Or Me.Inicio = True Then
            Return
        End If
        ' Carrego os concelhos
        Me.CarregaComboConcelhos(CInt(Me.CmbDistrito.SelectedValue), True)
    End Sub

    Private Sub CmbConcelho_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbConcelho.SelectedValueChanged
        ' A new municipality rebuilds the parish list, unless the control is still starting or
        ' nothing is selected.
        If Me.CmbConcelho.SelectedItem Is Nothing Or Me.Inicio = True Then
            Return
        End If
        ' Carrego as freguesias
        Me.CarregaComboFreguesias(CInt(Me.CmbConcelho.SelectedValue), True)
    End Sub


    ''' <summary>
    ''' Lists the request details whose value differs from the initial value in any of the five
    ''' typed slots (bit, date, float, int, text).
    ''' </summary>
    Private Sub FillCamposAtualizar()

        Me.Cursor = Cursors.WaitCursor
        Me.DGCamposAtualizar.Clear()
        For Each dto In Me._LdtoDetails
            ' A change in just one slot is enough; for example, the same text with a different
            ' date still adds the row.
            If dto._ValorBit <> dto._ValorInicialBit OrElse dto._ValorDate <> dto._ValorInicialDate OrElse dto._ValorFloat <> dto._ValorInicialFloat OrElse dto._ValorINT <> dto._ValorInicialINT OrElse dto._ValorTexto <> dto._ValorInicialTexto Then
                'Se o detail for diferente do inicial este foi alterado, adiciono a grid
                DGCamposAtualizar.Rows.Add(dto._DescricaoCampo, True)
                DGCamposAtualizar.LastRow.Tag = dto

            End If
        Next

        ' Attachments are not a field, so a placeholder detail with ID -999 and empty values
        ' stands for them, ticked by default like the other rows.
        If Me._LdtoAnexosFormacaoParaAceitar.Count > 0 Then
            ' Existem anexos
            DGCamposAtualizar.Rows.Add("Anexos ações de formação", True)
            Dim dtoAnexos As New DtoAtualizaDadosDetail(-999, "", "", "", TipodeCampoBD.TipoTexto, Nothing, "", Nothing, Nothing, Nothing, Nothing, "", Nothing, Nothing, Nothing, Nothing, Nothing)
            DGCamposAtualizar.LastRow.Tag = dtoAnexos
        End If


        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Preenche a datagrid dos anexos necessários para fazer a declaração
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillAnexos()
        ' Lists the request's attachments, then the criminal-record document as a last row when
        ' one exists; each row's Tag holds its DTOAnexoFalta for opening.
        Me.DGAnexos.Clear()
        For Each dto In Me._dtoAnexos
            DGAnexos.Rows.Add(dto._DescricaoAnexo, dto._NomeAnexo)
            DGAnexos.LastRow.Tag = dto
        Next

        If Me._dtoAnexoRegCrim IsNot Nothing Then
            Me.DGAnexos.Rows.Add("Registo Criminal", Me._dtoAnexoRegCrim._NomeAnexo)
            Me.DGAnexos.LastRow.Tag = Me._dtoAnexoRegCrim
        End If

    End Sub


    Private Sub DGAnexos_CellDoubleClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGAnexos.CellDoubleClick, DGCamposAtualizar.CellDoubleClick
        ' Skips the header row and an empty grid. Only rows of the attachments grid open a document.
        If sender IsNot Me.DGAnexos OrElse Me.DGAnexos.Rows.Count = 0 OrElse e.RowIndex = -1 Then
            Exit Sub
        End If
        Dim dtoAnexo As DTOAnexoFalta = DGAnexos.Rows(e.RowIndex).Tag
        Me.LeDocumento(dtoAnexo)
    End Sub

    Private Sub LeDocumento(dtoAnexo As DTOAnexoFalta)
        Me.Cursor = Cursors.WaitCursor
        ' A missing file body restores the cursor and shows a warning instead of sending an empty
        ' download.
        If dtoAnexo._Anexo Is Nothing Then
            Me.Cursor = Cursors.Default
            MyMsg.W("Não foi possivel abrir o anexo")
            Exit Sub
        End If
        ' Sends the stored bytes to the browser under the attachment's file name, letting the
        ' content type be detected.
        MyBase.SendFile(dtoAnexo._Anexo, dtoAnexo._NomeAnexo, DownloadContentType.autodetect)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btRecusarPedido_Click(sender As Object, e As EventArgs) Handles btRecusarPedido.Click
        ' The refusal dialog records the refusal; when it saves, its Gravou event raises
        ' GravouDados(False) through RecusouPedido.
        Dim J As New JRecusouPedido
        AddHandler J.Gravou, AddressOf RecusouPedido
        J.PopulateForm(Me._FKPedidoAtualizacao, False, 0, 0, 0)
        J.ShowDialog()

    End Sub

    ''' <summary>
    ''' GravouDados reports True when the request was accepted or marked as handled, and False when
    ''' it was refused.
    ''' </summary>
    Public Delegate Sub GravouDadosEventHandler(ByVal PedidoAceite As Boolean)
    Private Sub RealizouTarefa()
        RaiseEvent GravouDados(True)
    End Sub
    Private Sub RecusouPedido()
        RaiseEvent GravouDados(False)
    End Sub

    Private Sub btAceitarPedido_Click(sender As Object, e As EventArgs) Handles btAceitarPedido.Click
        Me.Cursor = Cursors.WaitCursor
        ' validações 
        ' Verifico se foi seleccionado algum campo para ser atualizado
        Dim LdtoAtualizar As New List(Of DtoAtualizaDadosDetail)
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In Me.DGCamposAtualizar.Rows
            ' Every ticked row is collected from its Tag, including the -999 attachments
            ' placeholder when that row is present.
            If CBool(r.Cells(Me.dgtChkAtualizar.Name).Value) = True Then
                Dim mDto As DtoAtualizaDadosDetail = r.Tag
                LdtoAtualizar.Add(mDto)
            End If
        Next


        If LdtoAtualizar.Count = 0 Then
            ' Não indicou os campos q quer actualizar , vejo se pretende recusar o pedido
            Me.Cursor = Cursors.Default
            ' The cursor is reset before the question. Only a Yes answer marks the request as
            ' handled without changes; otherwise nothing is saved.
            MyMsg.YN("Atenção !" & vbCrLf & "Não indicou nenhum campo para atualizar" & vbCrLf & vbCrLf & " - Pretende apenas registar este pedido como tratado ?", Sub()
                                                                                                                                                                          ' Fazer logica de apenas ACEITAR
                                                                                                                                                                          TrataPedido(True, Nothing)
                                                                                                                                                                      End Sub)
        Else
            ' Fazer a logica dos campos a actualizar
            TrataPedido(False, LdtoAtualizar)
        End If

    End Sub

    ''' <summary>
    ''' Saves the validation of the request. With ApenasAceitar True, the details, training
    ''' attachments and criminal record are passed as Nothing, so no field is written.
    ''' </summary>
    Private Sub TrataPedido(ApenasAceitar As Boolean, LDet As List(Of DtoAtualizaDadosDetail))
        Me.Cursor = Cursors.WaitCursor
        'atualiza dados MEsmo que nao existam nada a atualizar
        Dim servicoAtualizaDados As New AtualizacaoDadosService

        If ApenasAceitar = True Then
            ' UserHelper.LogUtilizadorIP is passed in both branches, so each save carries the
            ' user's IP.
            servicoAtualizaDados.SavePedidoAtualizacaoDados_Validacao(Me._FKPedidoAtualizacao,
                                                                      True, False, "", Nothing, Nothing,
                                                                      UserHelper.LogUtilizadorIP, Nothing)
        Else
            ' Escolheu campos e depois de escolher, premiu aceitar
            servicoAtualizaDados.SavePedidoAtualizacaoDados_Validacao(Me._FKPedidoAtualizacao,
                                                                          True, False, "", LDet, Me._LdtoAnexosFormacaoParaAceitar,
                                                                          UserHelper.LogUtilizadorIP, Me._dtoAnexoRegCrim)
        End If

        ' GravouDados(True) is raised after either kind of save, so listeners react the same way
        ' to both.
        Me.RealizouTarefa()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Dim row As DataGridViewRow
        ' Sets every row's checkbox, the attachments row included, to the state of chkTodos;
        ' individual ticks are overwritten.
        For Each row In Me.DGCamposAtualizar.Rows
            row.Cells(Me.dgtChkAtualizar.Name).Value = Me.chkTodos.Checked
        Next
        Me.Cursor = Cursors.Default
    End Sub

End Class
