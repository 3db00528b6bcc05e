' Displays a staff member's absence record and the matching absence communication so that a
' dispatch outcome (deferido, indeferido or rectificar) can be chosen and saved. The caller sets
' idFaltaFuncionario and/or idComunicacaoFalta, then calls PopulateForm. PopulateForm fills both
' combos, copies the stored data into the controls and decides whether chkLetiva is shown, keeping
' Inicio true and dirty warnings off while it does so. Saving passes the radio states to
' FaltasService.SaveDespachoFalta, then raises GravouDados. Attachments listed in DGAnexos are
' sent to the client when their name cell is double-clicked.
Imports InovarDal.DALPESSOAL
Imports InovarServices
Public Class JDespacharFaltasDocenteColegio

    '---------------------------------------------------------------------------------------
    ' Services
    '---------------------------------------------------------------------------------------
    Dim ServicoComboBox As New GLOBAL_.ComboBoxService
    ''' <summary>
    ''' One instance of each service per form, shared by the loading, change-handler and save code
    ''' below.
    ''' </summary>
    Dim sFaltas As New InovarServices.Pessoal.FaltasService
    Dim sPessoal As New InovarServices.Pessoal.PessoalService

    '---------------------------------------------------------------------------------------
    ' Dados enviados para este formulário
    '---------------------------------------------------------------------------------------
    <System.ComponentModel.Browsable(False)>
    Property idFaltaFuncionario As Integer
    ''' <summary>
    ''' Zero means there is no communication, and FillTextBoxes then takes the communication date
    ''' from the absence record instead.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Property idComunicacaoFalta As Integer

    ''' <summary>
    ''' Raised after saving, with "Deferido", "Indeferido", "Rectificar" or an empty string,
    ''' depending on which radio button is checked.
    ''' </summary>
    Public Event GravouDados(TipoDespacho As String)

    ''' <summary>
    ''' Switched off by PopulateForm while it fills the controls and switched back on at its end.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' While True, both combo SelectedValueChanged handlers exit at once, so values set during
    ''' loading do not clear or overwrite fields.
    ''' </summary>
    Dim Inicio As Boolean = True

    ''' <summary>
    ''' Builds an ID/Descricao table from DaListaConvencoesMedicos and binds it through
    ''' Gui.FillCombo, with no blank entry.
    ''' </summary>
    Private Sub FillComboConvencoes()
        ' Convenções do Médico
        Dim tabelaComboConvencao As New DataTable

        ' Table Setup
        tabelaComboConvencao.Columns.Add("ID", GetType(Integer))
        tabelaComboConvencao.Columns.Add("Descricao", GetType(String))
        tabelaComboConvencao.AcceptChanges()

        ' Obter Lista para combobox
        Dim listaComboConvencoes = ServicoComboBox.DaListaConvencoesMedicos

        ' Fill table for combobox
        For Each dto As InovarServices.DALDTOs.DTOConvencaoMedicos In listaComboConvencoes
            tabelaComboConvencao.Rows.Add(dto.PK_Convencao, dto.Convencao)
            tabelaComboConvencao.AcceptChanges()
        Next

        Gui.FillCombo(cmbConvencao, tabelaComboConvencao, "Descricao", "ID")
    End Sub

    ''' <summary>
    ''' The first row has ID 0 and a blank text, so SelectedValue = 0 at the end shows no absence
    ''' type until one is chosen.
    ''' </summary>
    Private Sub FillComboFaltas()
        Dim tabelaComboTipoFalta As New DataTable
        tabelaComboTipoFalta.Columns.Add("ID", GetType(Integer))
        tabelaComboTipoFalta.Columns.Add("Descricao", GetType(String))
        tabelaComboTipoFalta.AcceptChanges()

        tabelaComboTipoFalta.Rows.Add(0, " ")
        tabelaComboTipoFalta.AcceptChanges()

        Dim exceptLista As New List(Of String)
        ' F001 and F002 are listed only when UserHelper.ColegioRalvoVanETelrenex is true.
        If Not UserHelper.ColegioRalvoVanETelrenex Then
            exceptLista.Add("F001")
            exceptLista.Add("F002")
        End If

        Dim novaDescricao As String
        For Each Falta As InovarServices.DALDTOs.DTOFaltas In ServicoComboBox.DaListaFaltas
            novaDescricao = ""
            If exceptLista.Contains(Falta.Letra) Then Continue For

            ' Pads the code so the "»" lines up: "AB" gives "AB    »  text" and "ABCD" gives "ABCD
            ' »  text", six characters before the "»" in both cases. Codes of any other length
            ' leave novaDescricao empty, and that row is still added with a blank text.
            Select Case Len(Falta.Letra)
                Case 2
                    novaDescricao = Falta.Letra + "    »  " + Falta.Descricao
                Case 3
                    novaDescricao = Falta.Letra + "  »  " + Falta.Descricao
                Case 4
                    novaDescricao = Falta.Letra + " »  " + Falta.Descricao
            End Select
            tabelaComboTipoFalta.Rows.Add(Falta.PK_Falta, novaDescricao)
            tabelaComboTipoFalta.AcceptChanges()
        Next

        cmbTipoFalta.DataSource = tabelaComboTipoFalta.DefaultView
        cmbTipoFalta.DisplayMember = "Descricao"
        cmbTipoFalta.ValueMember = "ID"
        cmbTipoFalta.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' The combos must be filled before FillTextBoxes, because it selects stored values in them.
    ''' CheckFaltaComponenteLetiva must run last, because it reads the selected type and the tempos
    ''' text.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' Fill Combobox
        FillComboFaltas()
        FillComboConvencoes()
        FillTextBoxes()
        CheckFaltaComponenteLetiva()

        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub FillTextBoxes()
        '--------------------------------
        '-- Dados da Comunicação da Falta
        '--------------------------------
        If idComunicacaoFalta <> 0 Then
            Dim rComF = sFaltas.LeDadosComunicacaoFaltas(idComunicacaoFalta)
            ' Dia_Falta is converted through UtilService.CDateMinha before it is assigned to the
            ' date picker.
            dtpDataFaltaComunicacao.Value = GLOBAL_.UtilService.CDateMinha(rComF.Dia_Falta)
            If rComF.TemposLectivos_Falta IsNot Nothing Then
                chkT1Comunicacao.Checked = rComF.TemposLectivos_Falta.Falta_1Tempo
                chkT2Comunicacao.Checked = rComF.TemposLectivos_Falta.Falta_2Tempo
                chkT3Comunicacao.Checked = rComF.TemposLectivos_Falta.Falta_3Tempo
                chkT4Comunicacao.Checked = rComF.TemposLectivos_Falta.Falta_4Tempo
                chkT5Comunicacao.Checked = rComF.TemposLectivos_Falta.Falta_5Tempo
                chkT6Comunicacao.Checked = rComF.TemposLectivos_Falta.Falta_6Tempo
                chkT7Comunicacao.Checked = rComF.TemposLectivos_Falta.Falta_7Tempo
            End If
            txtDescricaoMotivoComunicacao.Text = rComF.Motivo_Falta
            ckbEntregouPlanoAulas.Checked = rComF.Entregou_Plano
            ' The receiving teacher's name is shown only when a plan was delivered and a receiving
            ' teacher key is set.
            If rComF.Entregou_Plano AndAlso rComF._FKDocenteRecebeuPlano <> 0 Then
                ckbEntregouPlanoAulas.Text = "Entregou plano aulas (" & rComF._NomeDocenteRecebeuPlano & ")"
            End If

            txtClassificacao.Text = sFaltas.GetNomeClassificacaoFalta(rComF._FKClassificacaoFalta)
        End If

        '--------------------------------
        '----- Os dados do Registo da Falta do Funcionário.
        '--------------------------------
        If idFaltaFuncionario <> 0 Then
            Dim rFF As New FaltasFuncionario(idFaltaFuncionario)
            dtpDataFaltaRegisto.Value = rFF.Data_Falta
            If idComunicacaoFalta = 0 Then dtpDataFaltaComunicacao.Value = rFF.Data_Falta

            ' Days is 0 when the record has a nonzero Tempo or FaltaSegDia is set, and 1
            ' otherwise. Tempo = 3 gives 0 days and 3 tempos; Tempo = 0 without FaltaSegDia gives
            ' 1 day and 0 tempos.
            txtNumeroDiasRegisto.Text = If((rFF.Tempo <> 0) Or rFF.FaltaSegDia, 0, 1)
            txtNumeroTemposRegisto.Text = rFF.Tempo

            ' Inicio is cleared before selecting the type, so cmbTipoFalta_SelectedValueChanged
            ' runs for the stored type. That shows or hides PAMedico and clears the convention
            ' fields, which the block at 160 then fills again.
            Inicio = False
            ' The convention combo is set afterwards, so with Inicio already False, setting it
            ' also runs its handler. txtConvencao is then overwritten by the stored NumConvencao.
            cmbTipoFalta.SelectedValue = rFF.Id_Falta

            '--------------------------------
            '-------- Indicação se foi deferido ou indeferido
            '--------------------------------
            If rFF.DeferidoHasValue Then
                If rFF.Deferido Then rdbDeferido.Checked = True
                If Not rFF.Deferido Then rdbIndeferido.Checked = True
            End If
            ' rdbRectificar is made visible here only when the stored flag is true. Otherwise only
            ' choosing Indeferido reveals it.
            If rFF.RectificarRegistoFaltaHasValue AndAlso rFF.RectificarRegistoFalta Then
                rdbRectificar.Checked = True
                rdbRectificar.Visible = True
            End If

            txtObservacoesDespacho.Text = rFF.InformServicos

            If rFF.FaltaComponenteLetivaHasValue Then
                chkLetiva.Checked = rFF.FaltaComponenteLetiva
            End If

            If sFaltas.FaltaComConvencaoMedica(rFF.Id_Falta) Then
                Dim rJW As New InovarDal.DALPESSOAL.JustificacoesWeb(InovarDal.DALPESSOAL.JustificacoesWeb.Columns.Id_FaltaFuncionario, idFaltaFuncionario)
                cmbConvencao.SelectedValue = rJW.Convencao
                txtConvencao.Text = rJW.NumConvencao
                txtCedulaMedica.Text = rJW.CedulaMedico

                ' The health-centre fields are compared with DBNull.Value, so a database null
                ' leaves the text boxes as they are.
                If rJW.CentroSaudeCodigo IsNot DBNull.Value Then
                    txtCodigoCS.Text = rJW.CentroSaudeCodigo
                End If
                If rJW.CentroSaudeDescricao IsNot DBNull.Value Then
                    txtDescricaoCS.Text = rJW.CentroSaudeDescricao
                End If
            End If
        End If

        '--------------------------------
        '-- TextBox com  Justificação
        '--------------------------------
        Dim rDTOJF = sFaltas.GetJustificacaoFalta(idFaltaFuncionario)
        ' The justification and attachments are read by idFaltaFuncionario whichever of the
        ' branches above ran.
        txtJustificacao.Text = rDTOJF._Justificacao

        '--------------------------------
        '--- os anexos.
        '--------------------------------
        For Each registoAnexo In rDTOJF._ListaAnexos
            DGAnexos.Rows.Add(registoAnexo._DescricaoAnexo, registoAnexo._NomeAnexo)
            ' The attachment DTO is kept on the row so that the double-click handler can recover
            ' it by row index.
            DGAnexos.LastRow.Tag = registoAnexo
        Next
    End Sub

    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        ' Exactly one of the three outcomes is expected. With none checked, nothing is saved and
        ' the form stays open.
        If Not rdbDeferido.Checked And Not rdbIndeferido.Checked And Not rdbRectificar.Checked Then
            Utils.MostraMessageBox("Validação", "Não indicou o Tipo de Despacho")
            Exit Sub
        End If

        '--------------------------------
        '--  Grava Indicação se foi deferido ou indeferido e quem fez o despacho.
        '--------------------------------
        sFaltas.SaveDespachoFalta(idFaltaFuncionario, rdbDeferido.Checked, rdbIndeferido.Checked, rdbRectificar.Checked, txtObservacoesDespacho.Text, UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()

        Dim tipodespacho As String = ""
        ' Select Case True takes the first checked radio in the order Deferido, Indeferido,
        ' Rectificar.
        Select Case True
            Case rdbDeferido.Checked
                tipodespacho = "Deferido"
            Case rdbIndeferido.Checked
                tipodespacho = "Indeferido"
            Case rdbRectificar.Checked
                tipodespacho = "Rectificar"
        End Select

        RaiseEvent GravouDados(tipodespacho)
    End Sub

    ''' <summary>
    ''' When the service returns a number for the chosen convention, it is shown and locked. An
    ''' empty result clears the box and lets the user type one.
    ''' </summary>
    Private Sub cmbConvencao_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbConvencao.SelectedValueChanged
        If Inicio Or cmbConvencao.SelectedItem Is Nothing Then Exit Sub
        Dim num_convencao As String = sFaltas.DaNumeroConvencaoMedica(cmbConvencao.SelectedValue)
        If num_convencao = "" Then
            txtConvencao.Text = ""
            txtConvencao.Enabled = True
        Else
            txtConvencao.Text = num_convencao
            txtConvencao.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Types that need a medical convention reset the convention, number and cedula fields and show
    ''' PAMedico. Other types hide it.
    ''' </summary>
    Private Sub cmbTipoFalta_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipoFalta.SelectedValueChanged
        If Inicio Or cmbTipoFalta.SelectedIndex = -1 Or cmbTipoFalta.SelectedItem Is Nothing Then Exit Sub
        Dim FaltaComConvencao As Boolean = sFaltas.FaltaComConvencaoMedica(cmbTipoFalta.SelectedValue)
        If FaltaComConvencao Then
            cmbConvencao.SelectedIndex = -1
            txtConvencao.Text = ""
            txtCedulaMedica.Text = ""
            PAMedico.Visible = True
        Else
            PAMedico.Visible = False
        End If
        CheckFaltaComponenteLetiva()
    End Sub

    ''' <summary>
    ''' chkLetiva ends up visible only when the selected type's ID equals the ID returned for letter
    ''' "F45" and the tempos text is neither blank nor "0". With that type, "2" shows it and "0"
    ''' hides it.
    ''' </summary>
    Private Sub CheckFaltaComponenteLetiva()
        chkLetiva.Visible = False
        If cmbTipoFalta.SelectedItem IsNot Nothing Then
            If (Trim(txtNumeroTemposRegisto.Text) = "") Or (txtNumeroTemposRegisto.Text = "0") Then
                chkLetiva.Visible = False
            End If
        End If
        ' The blank combo entry has value 0, so CInt gets a number when nothing real is selected.
        If (CInt(cmbTipoFalta.SelectedValue) = sFaltas.DaIDFaltaPelaLetra("F45")) And (Not Trim(txtNumeroTemposRegisto.Text) = "") And (Not txtNumeroTemposRegisto.Text = "0") Then
            chkLetiva.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' CmdGravar is registered as the warning control, and change handlers are attached to the
    ''' controls of this form.
    ''' </summary>
    Private Sub JDespacharFaltasDocenteColegio_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    ''' <summary>
    ''' Choosing Indeferido reveals the Rectificar option, and no handler here hides it again.
    ''' </summary>
    Private Sub rdbIndeferido_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbIndeferido.CheckedChanged
        If rdbIndeferido.Checked Then
            rdbRectificar.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only a double-click on the name cell of a data row opens an attachment. Header clicks have
    ''' RowIndex -1.
    ''' </summary>
    Private Sub DGAnexos_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGAnexos.CellDoubleClick
        If DGAnexos.Rows.Count = 0 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        If Not e.ColumnIndex = dgtNomeAnexo.Index Then Exit Sub

        Dim registoAnexo = DirectCast(DGAnexos.Rows(e.RowIndex).Tag, InovarServices.DALDTOsPESSOAL.DTOAnexoFalta)

        LeDocumento(registoAnexo)
    End Sub

    ''' <summary>
    ''' The stored bytes are sent to the client under the attachment's file name, with a wait cursor
    ''' shown during the transfer.
    ''' </summary>
    Private Sub LeDocumento(dtoAnexo As InovarServices.DALDTOsPESSOAL.DTOAnexoFalta)
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        SendFile(dtoAnexo._Anexo, dtoAnexo._NomeAnexo, Nothing)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

End Class
