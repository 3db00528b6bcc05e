''' <summary>
''' Shows a teacher's absence record. Callers set idFaltaFuncionario and idComunicacaoFalta, then
''' call PopulateForm, which fills the absence-type and medical-convention combos before loading the
''' communication, registration and justification fields from the services and data objects. The
''' Inicio flag is true while loading, and it makes both combo change handlers exit early so loaded
''' values are not overwritten. Choosing an absence type shows or hides the medical panel and the
''' letiva checkbox. Double-clicking an attachment's name sends its stored file as a download.
''' </summary>
Public Class JFaltaCompletaDocenteColegio

#Region "Variáveis"

    Private ServicoComboBox As New InovarServices.GLOBAL_.ComboBoxService
    Private sFaltas As New InovarServices.Pessoal.FaltasService
    Private sPessoal As New InovarServices.Pessoal.PessoalService

    ''' <summary>
    ''' True means the form is loading. It starts true so that selection events raised before
    ''' PopulateForm finishes do nothing.
    ''' </summary>
    Private Inicio As Boolean = True

#End Region

#Region "Propriedades"

    <System.ComponentModel.Browsable(False)>
    Property idFaltaFuncionario As Integer
    <System.ComponentModel.Browsable(False)>
    Property idComunicacaoFalta As Integer

#End Region

#Region "Funções Auxiliares"

    ''' <summary>
    ''' Builds an ID/Descricao table from the medical convention list. Unlike the absence combo, it
    ''' adds no blank row.
    ''' </summary>
    Private Sub FillComboConvencoes()
        Dim tabela As New DataTable
        tabela.Columns.Add("ID", GetType(Integer))
        tabela.Columns.Add("Descricao", GetType(String))
        tabela.AcceptChanges()

        For Each convencao In ServicoComboBox.DaListaConvencoesMedicos
            tabela.Rows.Add(convencao.PK_Convencao, convencao.Convencao)
            tabela.AcceptChanges()
        Next

        Gui.FillCombo(Me.cmbConvencao, tabela, "Descricao", "ID")
    End Sub

    Private Sub FillComboFaltas()
        Dim tabela As New DataTable
        tabela.Columns.Add("ID", GetType(Integer))
        tabela.Columns.Add("Descricao", GetType(String))
        tabela.AcceptChanges()
        ' The blank row with ID 0 is the "no type chosen" entry; the last line of this method
        ' selects it.
        tabela.Rows.Add(0, " ")
        tabela.AcceptChanges()

        Dim faltasRemovida As New List(Of String)
        ' F001 and F002 are listed only when ColegioRalvoVanETelrenex is true.
        If Not UserHelper.ColegioRalvoVanETelrenex Then
            faltasRemovida.Add("F001")
            faltasRemovida.Add("F002")
        End If

        For Each falta In ServicoComboBox.DaListaFaltas
            Dim descricao As String = ""
            If faltasRemovida.Contains(falta.Letra) Then Continue For
            ' Pads by letter length so the arrows line up: lengths 2, 3 and 4 get four, two and
            ' one spaces, e.g. "F45" gives "F45  »  ...". Any other length leaves descricao empty,
            ' so the row shows no text but still carries its PK.
            Select Case Len(falta.Letra)
                Case 2
                    descricao = falta.Letra & "    »  " & falta.Descricao
                Case 3
                    descricao = falta.Letra & "  »  " & falta.Descricao
                Case 4
                    descricao = falta.Letra & " »  " & falta.Descricao
            End Select

            tabela.Rows.Add(falta.PK_Falta, descricao)
            tabela.AcceptChanges()
        Next

        Me.cmbTipoFalta.DataSource = tabela.DefaultView
        Me.cmbTipoFalta.DisplayMember = "Descricao"
        Me.cmbTipoFalta.ValueMember = "ID"

        cmbTipoFalta.SelectedValue = 0
    End Sub

    Public Sub PopulateForm()
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' Set true again so a repeated call is also shielded from the combo handlers.
        Inicio = True

        FillComboFaltas()
        FillComboConvencoes()
        FillTextBoxes()
        ' Runs after FillTextBoxes because it reads the loaded tempos text and the selected type.
        CheckFaltaComponenteLetiva()

        ' With no registered absence, only the communication part of the form stays visible.
        If idFaltaFuncionario = 0 Then
            Me.GBRegisto.Visible = False
            Me.GBJustificacao.Visible = False
        End If

        Inicio = False
        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub FillTextBoxes()

        If idComunicacaoFalta <> 0 Then
            Dim dtoComunicacaoFalta = sFaltas.LeDadosComunicacaoFaltas(idComunicacaoFalta)
            Me.dtpDataFaltaComunicacao.Value = InovarServices.GLOBAL_.UtilService.CDateMinha(dtoComunicacaoFalta.Dia_Falta)
            If Not dtoComunicacaoFalta.TemposLectivos_Falta Is Nothing Then
                Me.chkT1Comunicacao.Checked = dtoComunicacaoFalta.TemposLectivos_Falta.Falta_1Tempo
                Me.chkT2Comunicacao.Checked = dtoComunicacaoFalta.TemposLectivos_Falta.Falta_2Tempo
                Me.chkT3Comunicacao.Checked = dtoComunicacaoFalta.TemposLectivos_Falta.Falta_3Tempo
                Me.chkT4Comunicacao.Checked = dtoComunicacaoFalta.TemposLectivos_Falta.Falta_4Tempo
                Me.chkT5Comunicacao.Checked = dtoComunicacaoFalta.TemposLectivos_Falta.Falta_5Tempo
                Me.chkT6Comunicacao.Checked = dtoComunicacaoFalta.TemposLectivos_Falta.Falta_6Tempo
                Me.chkT7Comunicacao.Checked = dtoComunicacaoFalta.TemposLectivos_Falta.Falta_7Tempo
            End If
            Me.txtDescricaoMotivoComunicacao.Text = dtoComunicacaoFalta.Motivo_Falta
            Me.ckbEntregouPlanoAulas.Checked = dtoComunicacaoFalta.Entregou_Plano
            ' The receiving teacher's name is added only when the plan was delivered and a
            ' receiving-teacher key is set.
            If dtoComunicacaoFalta.Entregou_Plano AndAlso dtoComunicacaoFalta._FKDocenteRecebeuPlano <> 0 Then
                Me.ckbEntregouPlanoAulas.Text = "Entregou plano aulas (" & dtoComunicacaoFalta._NomeDocenteRecebeuPlano & ")"
            End If

            Me.txtClassificacao.Text = sFaltas.GetNomeClassificacaoFalta(dtoComunicacaoFalta._FKClassificacaoFalta)
        End If

        If idFaltaFuncionario <> 0 Then
            Dim falta As New InovarDal.DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)

            Me.dtpDataFaltaRegisto.Value = falta.Data_Falta
            If idComunicacaoFalta = 0 Then Me.dtpDataFaltaComunicacao.Value = falta.Data_Falta
            ' Days is 0 when the absence counts in tempos or FaltaSegDia is set, and 1 otherwise.
            ' For example, Tempo=3 gives 0 days and 3 tempos, while Tempo=0 with FaltaSegDia false
            ' gives 1 day.
            Me.txtNumeroDiasRegisto.Text = If(falta.Tempo <> 0 Or falta.FaltaSegDia, 0, 1)
            Me.txtNumeroTemposRegisto.Text = falta.Tempo
            ' Inicio is cleared before the type is selected, so the type handler runs. For a
            ' medical type, it clears the convention inputs and shows PAMedico. The convention
            ' values read next are written after that, so they are not lost.
            Inicio = False
            Me.cmbTipoFalta.SelectedValue = falta.Id_Falta
            If falta.FaltaComponenteLetivaHasValue Then chkLetiva.Checked = falta.FaltaComponenteLetiva

            If sFaltas.FaltaComConvencaoMedica(falta.Id_Falta) Then
                Dim justificacao = New InovarDal.DALPESSOAL.JustificacoesWeb(InovarDal.DALPESSOAL.JustificacoesWeb.Columns.Id_FaltaFuncionario, idFaltaFuncionario)
                ' With Inicio false, this can fire the convention handler, which may fill and lock
                ' txtConvencao. The next line then writes the stored number over it.
                Me.cmbConvencao.SelectedValue = justificacao.Convencao
                Me.txtConvencao.Text = justificacao.NumConvencao
                Me.txtCedulaMedica.Text = justificacao.CedulaMedico

                ' Health-centre columns can hold DBNull, so they are copied only when set.
                If Not justificacao.CentroSaudeCodigo Is DBNull.Value Then Me.txtCodigoCS.Text = justificacao.CentroSaudeCodigo
                If Not justificacao.CentroSaudeDescricao Is DBNull.Value Then Me.txtDescricaoCS.Text = justificacao.CentroSaudeDescricao
            End If
        End If

        ' Runs even when idFaltaFuncionario is 0, in which case the service receives 0.
        Dim dtoJustificacao = sFaltas.GetJustificacaoFalta(idFaltaFuncionario)
        Me.txtJustificacao.Text = dtoJustificacao._Justificacao

        For Each anexo In dtoJustificacao._ListaAnexos
            Me.DGAnexos.Rows.Add(anexo._DescricaoAnexo, anexo._NomeAnexo)
            ' The Tag keeps the DTO so that a double-click can get the file bytes and name back.
            Me.DGAnexos.LastRow.Tag = anexo
        Next
    End Sub

    Private Sub cmbConvencao_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbConvencao.SelectedValueChanged
        ' Also exits when nothing is selected, as after the type handler sets SelectedIndex to -1.
        If Inicio = True Or cmbConvencao.SelectedItem Is Nothing Then Exit Sub
        Dim numConvencao As String = sFaltas.DaNumeroConvencaoMedica(cmbConvencao.SelectedValue)

        ' An empty number means the convention has no fixed number, so the user types it.
        ' Otherwise the number is filled in and the box is locked.
        If numConvencao = "" Then
            txtConvencao.Text = ""
            txtConvencao.Enabled = True
        Else
            txtConvencao.Text = numConvencao
            txtConvencao.Enabled = False
        End If
    End Sub

    Private Sub cmbTipoFalta_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoFalta.SelectedValueChanged
        If (Inicio = True Or Me.cmbTipoFalta.SelectedIndex = -1) Or Me.cmbTipoFalta.SelectedItem Is Nothing Then Exit Sub
        If sFaltas.FaltaComConvencaoMedica(cmbTipoFalta.SelectedValue) Then
            ' Choosing any medical type starts the convention inputs blank.
            Me.cmbConvencao.SelectedIndex = -1
            Me.txtConvencao.Text = ""
            Me.txtCedulaMedica.Text = ""
            Me.PAMedico.Visible = True
        Else
            Me.PAMedico.Visible = False
        End If
        CheckFaltaComponenteLetiva()
    End Sub

    Private Sub CheckFaltaComponenteLetiva()
        chkLetiva.Visible = False

        If cmbTipoFalta.SelectedItem Is Nothing OrElse Trim(txtNumeroTemposRegisto.Text) = "" OrElse txtNumeroTemposRegisto.Text = "0" Then
            chkLetiva.Visible = False
        End If
        ' Shown only for the type whose letter is F45 when the tempos text is non-blank and not
        ' "0". For example, "2" shows it, while "" or "0" keep it hidden.
        If Me.cmbTipoFalta.SelectedValue = sFaltas.DaIDFaltaPelaLetra("F45") And Trim(txtNumeroTemposRegisto.Text) <> "" And txtNumeroTemposRegisto.Text <> "0" Then
            chkLetiva.Visible = True
        End If
    End Sub

    Private Sub DGAnexos_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGAnexos.CellDoubleClick
        If Me.DGAnexos.Rows.Count = 0 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        ' Only the name column triggers the download. Header rows (index -1) are ignored.
        If e.ColumnIndex <> dgtNomeAnexo.Index Then Exit Sub

        Dim dtoAnexo As InovarServices.DALDTOsPESSOAL.DTOAnexoFalta = Me.DGAnexos.Rows(e.RowIndex).Tag
        LeDocumento(dtoAnexo)
    End Sub

    Private Sub LeDocumento(ByVal dtoAnexo As InovarServices.DALDTOsPESSOAL.DTOAnexoFalta)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' Sends the stored bytes under the attachment's file name as an attachment download.
        SendFile(dtoAnexo._Anexo, dtoAnexo._NomeAnexo, InovarMais.Core.Shared.DownloadContentType.Attachment)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub


#End Region

End Class
