' Loads one personal-data update request into this control and marks every field whose requested
' value differs from the value held before the request. PopulateForm fetches the request's
' attachments and its list of detail rows from the service, fills the lookup combos, then walks a
' fixed set of database field names. For each name it shows the requested value and, when the
' initial value differs, passes the control and the old value (or its description) to a styling
' helper. District, municipality and parish are resolved in that order because each list is loaded
' from the one before it. The call ends by switching between editable and read-only layouts.
Imports System.Web
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal.AtualizacaoDadosService
Imports InovarMais.Core.Extensions
Imports i9.Blazor.i9Globals


Partial Public Class ctrAtualizacaoDados
    Inherits UserControlWithAnoLectivo

#Region "GUI"
#End Region

#Region "Populate - DML"

    ''' <summary>
    ''' Entry point for the control. FKPedidoAtualizacao selects both the attachments and the detail
    ''' rows. JanelaSoDeLeitura decides whether the acceptance group or the refusal reason is shown
    ''' at the end. MotivoRecusa is used only when the window is read-only and PedidoRecusado is
    ''' True.
    ''' </summary>
    Public Sub PopulateForm(ByVal FKPedidoAtualizacao As Integer, ByVal IDFuncionario As Integer, ByVal Docente As Boolean, ByVal TextoObservacoes As String, ByVal JanelaSoDeLeitura As Boolean, ByVal PedidoRecusado As Boolean, ByVal MotivoRecusa As String)
        Dim dto As AtualizacaoDadosService.DtoAtualizaDadosDetail
        Dim lSourceBDIDDistrito As Integer
        Dim lSourceBDIDConcelho As Integer

        ' The wait cursor stays until the last line of the method restores the default cursor.
        Me.Cursor = Cursors.WaitCursor
        _JanelaSoDeLeitura = JanelaSoDeLeitura
        txtObservacoesServicos.Text = TextoObservacoes

        Dim oTuple As Tuple(Of List(Of DTOAnexoFalta), DTOAnexoFalta)
        ' Item1 is the list of ordinary attachments for the request. Item2 is the single
        ' criminal-record attachment, which is checked further down to set lblAnexo.
        oTuple = sAtualDados.GetAnexosPedidoAtualizacaoDados(FKPedidoAtualizacao)

        _dtoAnexos = oTuple.Item1
        _dtoAnexoRegCrim = oTuple.Item2

        ' FillAnexos must run while _dtoAnexos still holds the list, because the list is cleared a
        ' few lines below. Moving the Clear above this call would leave the attachments empty.
        FillAnexos()
        _LdtoDetails = sAtualDados.GetPedidoAtualizacaoDadosDetails(FKPedidoAtualizacao)

        ' The combos must be loaded before any SelectedValue is assigned below.
        ' _ListaEstadosCivis, _ListaTipoIdentificacao and _ListaDistritos are searched later to
        ' turn old ids into descriptions, so they must hold data by then.
        CarregaComboBoxes()
        ' These fields keep the request context for other members of the control after this call
        ' returns.
        _IdFuncionario = IDFuncionario
        _FKPedidoAtualizacao = FKPedidoAtualizacao
        _Docente = Docente

        _LogUser = UserHelper.LogUtilizadorIP

        _dtoAnexos.Clear()

        ' Every field below follows the same pattern. FirstOrDefault on _CampoBD finds the row, so
        ' a missing row leaves the control untouched and a duplicate row is ignored after the
        ' first match. The requested value is shown first, then compared with the initial value.
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "ID_EstadoCivil")
        If Not dto Is Nothing Then
            CmbEstadoCivil.SelectedValue = dto._ValorINT
            If dto._ValorInicialINT <> dto._ValorINT Then
                ' Example: if the initial id is 1 and the requested id is 3, the combo shows 3 and
                ' the helper receives the description of id 1. If id 1 is not in the list, the
                ' helper receives an empty string.
                Dim oEstadosCivis As DTOEstadosCivis = _ListaEstadosCivis.FirstOrDefault(Function(x) x.ID_EstadoCivil = dto._ValorInicialINT)
                AplicaEstiloComboBox(CmbEstadoCivil, If(oEstadosCivis Is Nothing, "", oEstadosCivis.Descricao))
            End If

        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "FK_TipoIdentificacao")
        If Not dto Is Nothing Then
            CmbTipoIdentificacao.SelectedValue = dto._ValorINT
            If dto._ValorInicialINT <> dto._ValorINT Then
                Dim oTipoIdentificacao As DTOTipoIdentificacao = _ListaTipoIdentificacao.FirstOrDefault(Function(x) x.ID_TipoIdentificacao = dto._ValorInicialINT)
                AplicaEstiloComboBox(CmbTipoIdentificacao, If(oTipoIdentificacao Is Nothing, "", oTipoIdentificacao.Descricao))
            End If

        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "NumeroIdentificacao")
        If Not dto Is Nothing Then
            TxtNumeroIdentificacao.Text = dto._ValorTexto
        End If

        ' This reuses dto from the lookup just above, so the comparison runs only when the row
        ' exists.
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(TxtNumeroIdentificacao, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "DATA_EMI")
        If Not dto Is Nothing Then
            ' A date in year 1900 or earlier is treated as no date, and the text box keeps its
            ' current text.
            If dto._ValorDate.Year > 1900 Then
                TxtDataEmissao.Text = dto._ValorDate.To_ddmmyyyy_ZeroPadded
            End If
        End If
        If Not dto Is Nothing Then
            ' The comparison runs even when the requested date was not shown. A request that
            ' empties a date (year 1900 or earlier) still styles the box with the old date,
            ' formatted as dd/mm/yyyy.
            If Not dto._ValorInicialDate = dto._ValorDate Then
                AplicaEstiloTextBox(TxtDataEmissao, dto._ValorInicialDate.To_ddmmyyyy_ZeroPadded)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "DATA_VAL")
        If Not dto Is Nothing Then
            If dto._ValorDate.Year > 1900 Then
                TxtDataValidade.Text = dto._ValorDate.To_ddmmyyyy_ZeroPadded
            End If
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialDate = dto._ValorDate Then
                AplicaEstiloTextBox(TxtDataValidade, dto._ValorInicialDate.To_ddmmyyyy_ZeroPadded)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "ValidadeTipoIdentNaoAplica")
        If Not dto Is Nothing Then
            ' Checkbox styling receives only the control, not the previous value.
            ChkNaoAplicavel.Checked = dto._ValorBit

        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialBit = dto._ValorBit Then
                AplicaEstiloCheckBox(ChkNaoAplicavel)
            End If
        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Filiacao1")
        If Not dto Is Nothing Then
            txtFiliacao1.Text = dto._ValorTexto
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtFiliacao1, dto._ValorInicialTexto)
            End If
        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Filiacao2")
        If Not dto Is Nothing Then
            txtFiliacao2.Text = dto._ValorTexto
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtFiliacao2, dto._ValorInicialTexto)
            End If
        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "MORADA")
        If Not dto Is Nothing Then
            TxtMorada.Text = dto._ValorTexto
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(TxtMorada, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "ID_CodPostal")
        If Not dto Is Nothing Then
            ' The stored integer is a postal-code id. DaDadosCodigoPostal expands it into the
            ' four-digit part, the three-digit part and the locality, which fill three separate
            ' boxes.
            Dim oCodPostal As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(dto._ValorINT)


            TxtCP4.Text = oCodPostal.CP4
            TxtCP3.Text = oCodPostal.CP3
            TxtCPLocalidade.Text = oCodPostal.Localidade

            If Not dto Is Nothing Then
                If Not dto._ValorInicialINT = dto._ValorINT Then
                    ' The old id is resolved the same way, so each of the three boxes gets its own
                    ' previous part for styling.
                    Dim oCodPostalSource As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(dto._ValorInicialINT)

                    AplicaEstiloTextBox(TxtCP4, oCodPostalSource.CP4)
                    AplicaEstiloTextBox(TxtCP3, oCodPostalSource.CP3)
                    AplicaEstiloTextBox(TxtCPLocalidade, oCodPostalSource.Localidade)
                End If
            End If

        End If

        ' The reset to 0 means that, when no district row exists, the municipality reload below is
        ' asked for district 0.
        lSourceBDIDDistrito = 0
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Distrito")
        If Not dto Is Nothing Then
            CmbDistrito.SelectedValue = dto._ValorINT
            ' The old district is kept so that, if the municipality changed, the old municipality
            ' can be looked up in the old district's list.
            lSourceBDIDDistrito = dto._ValorInicialINT
            If Not dto Is Nothing Then
                If Not dto._ValorInicialINT = dto._ValorINT Then
                    Dim oDistrito As DTODistrito = _ListaDistritos.FirstOrDefault(Function(x) x.ID_Distrito = dto._ValorInicialINT)
                    AplicaEstiloComboBox(CmbDistrito, If(oDistrito Is Nothing, "", oDistrito.Distrito))
                End If
            End If
            ' Municipalities are loaded from the requested district so that the Concelho value
            ' assigned next exists in the combo.
            CarregaComboConcelhos(dto._ValorINT, True)
        End If

        lSourceBDIDConcelho = 0
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Concelho")
        If Not dto Is Nothing Then
            CmbConcelho.SelectedValue = dto._ValorINT
            lSourceBDIDConcelho = dto._ValorInicialINT
            If Not dto Is Nothing Then
                If Not dto._ValorInicialINT = dto._ValorINT Then
                    ' The list is reloaded from the old district before the search, because the
                    ' old municipality may not belong to the requested district. Without this,
                    ' _ListaConcelhos could lack it and the helper would receive an empty string.
                    CarregaComboConcelhos(lSourceBDIDDistrito, False)
                    Dim oConcelho As DTOConcelho = _ListaConcelhos.FirstOrDefault(Function(x) x.ID_Concelho = dto._ValorInicialINT)
                    AplicaEstiloComboBox(CmbConcelho, If(oConcelho Is Nothing, "", oConcelho.Concelho))
                End If
            End If
            ' Parishes are loaded from the requested municipality, ready for the Freguesia value
            ' below.
            CarregaComboFreguesias(dto._ValorINT, True)
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Freguesia")
        If Not dto Is Nothing Then
            CmbFreguesia.SelectedValue = dto._ValorINT

            If Not dto Is Nothing Then
                If Not dto._ValorInicialINT = dto._ValorINT Then
                    ' Same idea as for municipalities: the old municipality's parishes are loaded
                    ' so the old parish description can be found.
                    CarregaComboFreguesias(lSourceBDIDConcelho, False)
                    Dim oFreguesia As DTOFreguesia = _ListaFreguesias.FirstOrDefault(Function(x) x.ID_Freguesia = dto._ValorInicialINT)
                    AplicaEstiloComboBox(CmbFreguesia, If(oFreguesia Is Nothing, "", oFreguesia.Freguesia))
                End If
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "TELEF")
        If Not dto Is Nothing Then
            TxtTelefone.Text = dto._ValorTexto
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(TxtTelefone, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Telemovel")
        If Not dto Is Nothing Then
            TxtTelemovel.Text = dto._ValorTexto
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(TxtTelemovel, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "EMAIL")
        If Not dto Is Nothing Then
            TxtEmail.Text = dto._ValorTexto
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(TxtEmail, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "TelemovelInstitucional")
        If Not dto Is Nothing Then
            txtTelemovelInst.Text = dto._ValorTexto
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtTelemovelInst, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "EmailInstitucional")
        If Not dto Is Nothing Then
            txtEmailInst.Text = dto._ValorTexto
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtEmailInst, dto._ValorInicialTexto)
            End If
        End If

        'Registo criminal
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "RegCrim_Descricao")
        If Not dto Is Nothing Then
            txtDescricaoRegCrim.Text = dto._ValorTexto
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtDescricaoRegCrim, dto._ValorInicialTexto)
            End If
        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "RegCrim_Emissao")
        If Not dto Is Nothing Then
            If dto._ValorDate.Year > 1900 Then
                ' The criminal-record issue date is shown with time (dd/mm/yyyy hh:mm:ss), unlike
                ' the other dates in this method, which are date only.
                mskDataEmissaoRegCrim.Text = dto._ValorDate.To_ddmmyyyyhhmmss
            End If
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialDate = dto._ValorDate Then
                AplicaEstiloTextBox(mskDataEmissaoRegCrim, dto._ValorInicialDate.To_ddmmyyyyhhmmss)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "RegCrim_Validade")
        If Not dto Is Nothing Then
            If dto._ValorDate.Year > 1900 Then
                mskDataValidadeRegCrim.Text = dto._ValorDate.To_ddmmyyyy_ZeroPadded
            End If
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialDate = dto._ValorDate Then
                AplicaEstiloTextBox(mskDataValidadeRegCrim, dto._ValorInicialDate.To_ddmmyyyy_ZeroPadded)
            End If
        End If

        ' The label defaults to "Sem Anexo". It turns green with "Com Anexo" only when the
        ' criminal-record attachment and its _Anexo are both non-null. The colour is not set on
        ' the other path.
        lblAnexo.Text = "Sem Anexo "
        If Not _dtoAnexoRegCrim Is Nothing Then
            If Not _dtoAnexoRegCrim._Anexo Is Nothing Then
                lblAnexo.ForeColor = System.Drawing.Color.Green
                lblAnexo.Text = "Com Anexo "

            End If
        End If
        'Verificacao IBAN
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "IBAN")
        If Not dto Is Nothing Then
            txtIban.Text = dto._ValorTexto
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtIban, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "SWIFT_BIC")
        If Not dto Is Nothing Then
            txtSwift.Text = dto._ValorTexto
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtSwift, dto._ValorInicialTexto)
            End If
        End If

        ''Aba Outros
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "NUMFIL")
        If Not dto Is Nothing Then
            ' CStr turns a stored 0 into the text "0", so the box is never blank when the row
            ' exists.
            TxtNumeroDependentes.Text = CStr(dto._ValorINT)
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialINT = dto._ValorINT Then
                AplicaEstiloTextBox(TxtNumeroDependentes, CStr(dto._ValorInicialINT))
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "NFILDEF")
        If Not dto Is Nothing Then
            TxtNumeroDependentesDeficientes.Text = CStr(dto._ValorINT)
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialINT = dto._ValorINT Then
                AplicaEstiloTextBox(TxtNumeroDependentesDeficientes, CStr(dto._ValorInicialINT))
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "NUMTIT")
        If Not dto Is Nothing Then
            TxtNumeroTitulares.Text = CStr(dto._ValorINT)
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialINT = dto._ValorINT Then
                AplicaEstiloTextBox(TxtNumeroTitulares, CStr(dto._ValorInicialINT))
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "TAXAIRS")
        If Not dto Is Nothing Then
            ' CStr on the float uses the current culture, so the decimal separator follows the
            ' regional settings.
            TxtTaxaIRS.Text = CStr(dto._ValorFloat)
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialFloat = dto._ValorFloat Then
                AplicaEstiloTextBox(TxtTaxaIRS, CStr(dto._ValorInicialFloat))
            End If
        End If


        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "IsentoIRS")
        If Not dto Is Nothing Then
            chkIsentoIRS.Checked = dto._ValorBit
        End If

        If Not dto Is Nothing Then
            If Not dto._ValorInicialBit = dto._ValorBit Then
                AplicaEstiloCheckBox(chkIsentoIRS)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "TipoRendimentoIRS")
        If Not dto Is Nothing Then
            ' This combo is selected by a text value, not an integer id. The styling helper
            ' receives that raw stored text, not a looked-up description.
            cmbTipoRendimentoIRS.SelectedValue = dto._ValorTexto
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloComboBox(cmbTipoRendimentoIRS, dto._ValorInicialTexto)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "DECDEF")
        ' The value 2 is the default, used when the row is missing or the bit is False. The value
        ' 1 is used when the bit is True. Example: initial True and requested False gives combo
        ' value 2 and the helper text "Sim".
        CmbDeclaranteDeficiente.SelectedValue = 2
        If Not dto Is Nothing Then
            If dto._ValorBit Then
                CmbDeclaranteDeficiente.SelectedValue = 1
            End If
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialBit = dto._ValorBit Then
                AplicaEstiloComboBox(CmbDeclaranteDeficiente, If(dto._ValorInicialBit, "Sim", "Não"))
            End If

        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "RendimentoAgregado")
        If Not dto Is Nothing Then
            txtRendimento.Text = CStr(dto._ValorFloat)
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialFloat = dto._ValorFloat Then
                AplicaEstiloTextBox(txtRendimento, CStr(dto._ValorInicialFloat))
            End If
        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "RendimentoEscalao")
        If Not dto Is Nothing Then
            txtRendimento_Escalao.Text = CStr(dto._ValorFloat)
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialFloat = dto._ValorFloat Then
                AplicaEstiloTextBox(txtRendimento_Escalao, CStr(dto._ValorInicialFloat))
            End If
        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Escalao")
        If Not dto Is Nothing Then
            txtEscalao.Text = dto._ValorTexto
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialTexto = dto._ValorTexto Then
                AplicaEstiloTextBox(txtEscalao, dto._ValorInicialTexto)
            End If
        End If
        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "RegimeMonoparental")
        If Not dto Is Nothing Then
            ckbRegimeMonoparental.Checked = dto._ValorBit
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialBit = dto._ValorBit Then
                AplicaEstiloCheckBox(ckbRegimeMonoparental)
            End If
        End If

        dto = _LdtoDetails.FirstOrDefault(Function(x) x._CampoBD = "Gravidez")
        If Not dto Is Nothing Then
            ckbGravidez.Checked = dto._ValorBit
        End If
        If Not dto Is Nothing Then
            If Not dto._ValorInicialBit = dto._ValorBit Then
                AplicaEstiloCheckBox(ckbGravidez)
            End If
        End If


        ' The training-actions grid is filled after all field rows have been applied.
        FillDGAccoesFormacao()


        ' In editable mode the fields to update are prepared and the acceptance group is shown. In
        ' read-only mode neither happens, and only a refused request shows its reason.
        If _JanelaSoDeLeitura = False Then
            FillCamposAtualizar()
            GBAceitacao.Visible = True
        Else
            If PedidoRecusado Then
                txtMotivoRecusa.Text = MotivoRecusa
                txtMotivoRecusa.Visible = True
            End If
        End If

        ' Inicio is cleared only after every control has been set.
        Inicio = False
        ' Focus is moved to the observations and attachments group once loading ends.
        gbObsAnexos.Focus()

        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
