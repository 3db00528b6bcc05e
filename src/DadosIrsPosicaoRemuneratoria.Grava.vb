' Validates the professional-situation and pay-position fields of this user control and packs them
' into a DTODadosFuncSitProfissional. It also hosts the event handlers that keep those fields
' consistent while the user edits. SaveDadosIRS works in two phases. First it collects every
' validation message into one box and shows them together. If that passes, it reads each control
' into a local, derives the current step and index, and runs teacher-only date checks that stop at
' the first failure. Dialog callbacks write back into shared state that SaveDadosIRS later reads,
' such as DadosIRS.Situacao and the CmbProvimento selection.
#Region "Imports"

Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarMais.Core.Extensions
Imports System.Collections.Generic
Imports System.Web
Imports System.Drawing
#End Region

Partial Public Class DadosIrsPosicaoRemuneratoria
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Returns Nothing whenever a check fails, after showing the message box, so callers must test
    ''' for Nothing before using the result. The helper GuardaEscaloes returns the grid rows
    ''' separately.
    ''' </summary>
    Public Function SaveDadosIRS() As InovarServices.DALDTOs.DTODadosFuncSitProfissional

        ' Set by every failed check in the first phase so that all problems are listed in one
        ' dialog before returning.
        Dim houveErro As Boolean = False

        Dim _MsgBox As New MyOKMessageBox With {.TituloMensagem = "Validação de Campos"}

        ' The category is required only when the combo was loaded with items; a selected value of
        ' 0 or below counts as not chosen.
        If CmbCategoriaProfissional.Items.Count > 0 Then
            If CmbCategoriaProfissional.SelectedValue Is Nothing OrElse
                CInt(CmbCategoriaProfissional.SelectedValue) <= 0 Then

                _MsgBox.ConteudoMensagem += "Categoria profissional não preenchida." & Chr(13) & Chr(10)
                houveErro = True
            End If
        End If

        ' The QZP and school checks are skipped entirely for multi-currency schools.
        If Not UserHelper.EscolaMultiMoeda Then
            ' Both flags must evaluate true, and a bond must be chosen, before an empty visible
            ' new-QZP combo is reported.
            If _ValorDocente AndAlso _PK_Funcionario Then

                If cmbQZPNovo.Visible AndAlso cmbVinculo.SelectedItem IsNot Nothing AndAlso cmbQZPNovo.SelectedItem Is Nothing Then
                    _MsgBox.ConteudoMensagem += "Novo QZP inválido." & Chr(13) & Chr(10)
                    houveErro = True
                End If

            End If

            If _PK_Funcionario AndAlso CmbEscolaOndeLecciona.Visible AndAlso CmbEscolaOndeLecciona.SelectedItem Is Nothing Then
                _MsgBox.ConteudoMensagem += "Escola onde Lecciona/Exerce inválida." & Chr(13) & Chr(10)
                houveErro = True
            End If

        End If

        ' A substitution value of 1 means yes. Each field then uses ElseIf chains, so at most one
        ' message is added per field, checked in order: blank, then non-numeric, then rejected by
        ' the NIF validator.
        If cmbSubstTemporaria.SelectedItem IsNot Nothing AndAlso CInt(cmbSubstTemporaria.SelectedValue) = 1 Then
            If Trim(txtNIFSubstitui.Text) = "" Then
                _MsgBox.ConteudoMensagem += "NIF do Docente que substitui inválido." & Chr(13) & Chr(10)
                houveErro = True
            ElseIf Not IsNumeric(txtNIFSubstitui.Text) Then
                _MsgBox.ConteudoMensagem += "NIF do Docente que substitui inválido." & Chr(13) & Chr(10)
                houveErro = True
            ElseIf Not InovarServices.GLOBAL_.UtilService.ValidaNIF(CInt(txtNIFSubstitui.Text)) Then
                _MsgBox.ConteudoMensagem += "NIF do Docente que substitui inválido." & Chr(13) & Chr(10)
                houveErro = True
            End If
            If Trim(txtSubstInicio.Text) = "" Then
                _MsgBox.ConteudoMensagem += "Data de Início da substituição inválida." & Chr(13) & Chr(10)
                houveErro = True
            ElseIf Not Utils.ValidaDatasCaixas("", txtSubstInicio, False) Then
                _MsgBox.ConteudoMensagem += "Data de Início da substituição inválida." & Chr(13) & Chr(10)
                houveErro = True
            End If
            If Trim(txtSubstFim.Text) = "" Then
                _MsgBox.ConteudoMensagem += "Data de Termo da substituição inválida." & Chr(13) & Chr(10)
                houveErro = True
            ElseIf Not Utils.ValidaDatasCaixas("", txtSubstFim, False) Then
                _MsgBox.ConteudoMensagem += "Data de Termo da substituição inválida." & Chr(13) & Chr(10)
                houveErro = True
            End If
        End If

        ' The free-text index is checked only when it is visible and non-blank; a blank index is
        ' not an error at this point.
        If Trim(txtIndice.Text) <> "" AndAlso txtIndice.Visible AndAlso Not IsNumeric(txtIndice.Text) Then
            _MsgBox.ConteudoMensagem += "Indice Inválido (tem que ser numérico)." & Chr(13) & Chr(10)
            houveErro = True
        End If

        ' When the step grid replaces the index box for a teacher, at least one row must carry a
        ' real change date; the loop stops at the first one found.
        If _ValorDocente AndAlso Not txtIndice.Visible AndAlso DGTabelaRemuneratoria.Visible Then
            Dim existeDataAlt As Boolean = False
            For Each dgvr As DataGridViewRow In DGTabelaRemuneratoria.Rows
                Dim ano As InovarServices.DALDTOs.DTOEscaloesPessoal
                ano = dgvr.Tag
                ' Every grid row's Tag must hold a DTOEscaloesPessoal, or reading DataAlteracao
                ' fails. A trimmed date of 8 or more characters, e.g. "1-1-2020", counts as
                ' present, unless it is the blank mask "__-__-____".
                If Trim(ano.DataAlteracao).Length >= 8 AndAlso ano.DataAlteracao <> "__-__-____" Then
                    existeDataAlt = True
                    Exit For
                End If
            Next
            If Not existeDataAlt Then
                _MsgBox.ConteudoMensagem += "Indice Inválido (não existe data de alteração)." & Chr(13) & Chr(10)
                houveErro = True
            End If
        End If

        ' Stays "" when no repositioning step is selected; a selected value of "0" is also treated
        ' as missing below.
        Dim EscalaoReposDefinitivo As String = ""
        If cmbEscReposDefin.SelectedItem IsNot Nothing Then
            EscalaoReposDefinitivo = cmbEscReposDefin.SelectedValue
        End If
        ' A repositioning date of 8 or more trimmed characters requires the step the teacher held
        ' at repositioning.
        If txtDataReposicionamento.Visible AndAlso Trim(txtDataReposicionamento.Text).Length >= 8 Then
            If Trim(EscalaoReposDefinitivo) = "" OrElse EscalaoReposDefinitivo = "0" Then
                _MsgBox.ConteudoMensagem += "Não indicou o escalão que o docente tinha aquando do reposicionamento." & Chr(13) & Chr(10)
                houveErro = True
            End If
        End If

        Dim VinculoFuncId As Integer = 0
        Dim DataFimVinc As String = ""
        Dim DataInicioVinc As String = ""
        Dim CategoriaProfissionalID As Integer = 0

        If cmbVinculo.SelectedItem IsNot Nothing Then
            VinculoFuncId = CInt(cmbVinculo.SelectedValue)
        End If
        If CmbCategoriaProfissional.SelectedItem IsNot Nothing Then
            CategoriaProfissionalID = CInt(CmbCategoriaProfissional.SelectedValue)
        End If

        ' Contract dates are kept only when they parse as dates, so malformed text becomes "" and
        ' fails the required-date checks below.
        If InovarMais.Core.Extensions.Dates.IsDate(txtDataInicioContrato.Text) Then
            DataInicioVinc = txtDataInicioContrato.Text
        End If
        If InovarMais.Core.Extensions.Dates.IsDate(txtDataTermoContrato.Text) Then
            DataFimVinc = txtDataTermoContrato.Text
        End If

        ' Bonds 3, 4 and 6 each require both contract dates. Bonds 0 and 5, and any other value,
        ' add no date requirement.
        Select Case VinculoFuncId
            Case 3 'Contrato a Termo Resolutivo
                If DataInicioVinc = "" Then
                    _MsgBox.ConteudoMensagem += "Não indicou a data de início do contrato." & Chr(13) & Chr(10)
                    houveErro = True
                End If
                If DataFimVinc = "" Then
                    _MsgBox.ConteudoMensagem += "Não indicou a data de termo do contrato." & Chr(13) & Chr(10)
                    houveErro = True
                End If
            Case 4 'Nomeação Provisória
                If DataInicioVinc = "" Then
                    _MsgBox.ConteudoMensagem += "Não indicou a data de início do contrato." & Chr(13) & Chr(10)
                    houveErro = True
                End If
                If DataFimVinc = "" Then
                    _MsgBox.ConteudoMensagem += "Não indicou a data de termo do contrato." & Chr(13) & Chr(10)
                    houveErro = True
                End If
            Case 6 'Prestação de Serviços
                If DataInicioVinc = "" Then
                    _MsgBox.ConteudoMensagem += "Não indicou a data de início do contrato." & Chr(13) & Chr(10)
                    houveErro = True
                End If
                If DataFimVinc = "" Then
                    _MsgBox.ConteudoMensagem += "Não indicou a data de termo do contrato." & Chr(13) & Chr(10)
                    houveErro = True
                End If
            Case 0 'O Valor de Não seleccionado, não faço nada
            Case 5 'Quadro de Nomeação Definitiva não faço nada
        End Select

        ' For bonds 1 and 2, a category whose displayed text contains "CONTRATA" or "ESTAGI" is
        ' rejected. For example, "Contratado" upper-cases to "CONTRATADO", which contains
        ' "CONTRATA".
        If VinculoFuncId <> 0 AndAlso CategoriaProfissionalID <> 0 Then
            If VinculoFuncId = 1 OrElse VinculoFuncId = 2 Then
                Dim NomeCategoria As String = CmbCategoriaProfissional.GetItemText(CmbCategoriaProfissional.SelectedItem)
                If NomeCategoria.ToUpper.Contains("CONTRATA") OrElse NomeCategoria.ToUpper.Contains("ESTAGI") Then   'Contratado e estagio não é válido para quadro
                    _MsgBox.ConteudoMensagem += "A categoria profissional não é válida para o vínculo usado." & Chr(13) & Chr(10)
                    houveErro = True
                End If
            End If
        End If

        Dim InstituicaoEstagiario As String = ""
        ' A trainee category needs both an institution and at least one semester/supervisor entry
        ' in _DadosIRS._ProfessorEstagiario; that list is passed unchanged into the DTO.
        If sTab.CheckCategoriaProfissionalEstagiario(CategoriaProfissionalID) Then
            If cmbEstagioInstituicao.SelectedItem Is Nothing OrElse CStr(cmbEstagioInstituicao.SelectedValue) = "" Then
                _MsgBox.ConteudoMensagem += "Não indicou a instituição do professor estagiário." & Chr(13) & Chr(10)
                houveErro = True
            Else
                If _DadosIRS._ProfessorEstagiario Is Nothing OrElse _DadosIRS._ProfessorEstagiario.Count = 0 Then
                    _MsgBox.ConteudoMensagem += "Não indicou o semestre e orientador do professor estagiário." & Chr(13) & Chr(10)
                    houveErro = True
                End If
                InstituicaoEstagiario = cmbEstagioInstituicao.SelectedValue
            End If
        End If

        ' End of the first phase: all accumulated messages appear in one dialog and nothing is
        ' returned.
        If houveErro Then
            _MsgBox.ShowDialog()
            Return Nothing
        End If

        Dim IdProv As Integer = 0
        Dim CodProv As String = ""
        Dim SIT As Integer = 0
        Dim CodGr As Integer = 0
        ' The free-text situation description is the one kept up to date by
        ' AlterouDescricaoSituacao after the description dialog.
        Dim Sit2 As String = DadosIRS.Situacao
        Dim EscolaOndeLeccionaId As Integer = 0
        Dim DataEntEsc As String = ""
        Dim DataEntFP As String = ""
        Dim DataInicioCarreira As String = ""
        Dim DataProxMuda As String = ""
        Dim Escalao As String = ""
        Dim Indice As Integer = 0
        Dim AnosText As Integer = 0
        Dim IntRemTran As Integer = 0
        Dim IndiceRTran As Integer = 0
        Dim VencIndice As Double = 0
        Dim DataPosTran As String = ""
        Dim Subst As Boolean = False
        Dim PessoalID As Integer = 0
        Dim SubstInicio As String = ""
        Dim SubstFim As String = ""
        Dim PresencaQZE As Boolean = False
        Dim QZP As Integer = 0

        If CmbProvimento.SelectedItem IsNot Nothing Then
            ' Provimento values have the form "id#code", as written by EscolheuNovaEscola. For
            ' example, "123#ABC" gives IdProv 123 and CodProv "ABC".
            Dim ArrCmpProv() As String = Split(CmbProvimento.SelectedValue, "#")
            IdProv = CInt(ArrCmpProv(0))
            CodProv = ArrCmpProv(1)
        End If

        ' QZP is sent only for teachers; otherwise it stays 0.
        If cmbQZPNovo.SelectedItem IsNot Nothing AndAlso _ValorDocente Then
            QZP = cmbQZPNovo.SelectedValue
        End If

        If CmbCodigoGrupo.SelectedItem IsNot Nothing Then
            CodGr = CmbCodigoGrupo.SelectedValue
        End If

        If CmbSituacao.SelectedItem IsNot Nothing Then
            SIT = CmbSituacao.SelectedValue
        End If

        If CmbEscolaOndeLecciona.SelectedItem IsNot Nothing Then
            ' School values have the form "id##code", as set in CmbSituacao_SelectedValueChanged;
            ' only the id is kept. PresencaQZE is true when the displayed name contains
            ' "AGRUPAMENTO DE ESCOLAS", compared case-insensitively.
            EscolaOndeLeccionaId = CInt(Split(CmbEscolaOndeLecciona.SelectedValue, "##")(0))
            PresencaQZE = InStr(UCase(CmbEscolaOndeLecciona.GetItemText(CmbEscolaOndeLecciona.SelectedItem)), "AGRUPAMENTO DE ESCOLAS", CompareMethod.Text) <> 0
        End If

        If InovarMais.Core.Extensions.Dates.IsDate(txtDataEntrada.Text) Then
            DataEntEsc = txtDataEntrada.Text
        End If
        If InovarMais.Core.Extensions.Dates.IsDate(txtDataEntradaFPublica.Text) Then
            DataEntFP = txtDataEntradaFPublica.Text
        End If
        ' This initial value can later be replaced by txtVencimentoIndice or reset to 0, depending
        ' on whether the grid and the transitory-position group are shown.
        If IsNumeric(txtPosicaoTransitoria.Text) Then
            VencIndice = CDbl(txtPosicaoTransitoria.Text)
        End If
        If InovarMais.Core.Extensions.Dates.IsDate(txtDataPosicaoTransitoria.Text) Then
            DataPosTran = txtDataPosicaoTransitoria.Text
        End If
        If InovarMais.Core.Extensions.Dates.IsDate(txtDataCarreira.Text) Then
            DataInicioCarreira = txtDataCarreira.Text
        End If
        If InovarMais.Core.Extensions.Dates.IsDate(txtDataProximaProgressao.Text) Then
            DataProxMuda = txtDataProximaProgressao.Text
        End If

        If cmbIntervaloRemunTransitoria.SelectedItem IsNot Nothing Then
            IntRemTran = CInt(cmbIntervaloRemunTransitoria.SelectedValue)
        End If
        If IsNumeric(txtIndiceRemunTransitoria.Text) Then
            IndiceRTran = CInt(txtIndiceRemunTransitoria.Text)
        End If
        If IsNumeric(txtAnosPermanenciaEscalao.Text) Then
            AnosText = CInt(txtAnosPermanenciaEscalao.Text)
        End If

        ' Whenever an item is selected, the NIF and dates are read even if the choice is "no";
        ' non-numeric or non-date text leaves the defaults 0 and "". The selected value is
        ' converted to Boolean, so 1 becomes True.
        If cmbSubstTemporaria.SelectedItem IsNot Nothing Then
            Subst = cmbSubstTemporaria.SelectedValue
            If IsNumeric(txtNIFSubstitui.Text) Then
                PessoalID = CInt(txtNIFSubstitui.Text)
            End If
            If Trim(txtSubstInicio.Text) <> "" AndAlso InovarMais.Core.Extensions.Dates.IsDate(txtSubstInicio.Text) Then
                SubstInicio = txtSubstInicio.Text
            End If
            If Trim(txtSubstFim.Text) <> "" AndAlso InovarMais.Core.Extensions.Dates.IsDate(txtSubstFim.Text) Then
                SubstFim = txtSubstFim.Text
            End If
        End If

        Dim ListaEscaloesOK As New List(Of InovarServices.DALDTOs.DTOEscaloesPessoal)
        ' Acts as a floor for the newest step date; it stays at 1 January 1900 unless a valid step
        ' date is found.
        Dim DTDataMaisNovaEscalao As Date = New Date(1900, 1, 1).Date

        ' With no visible grid or no rows, the index comes from the text box and the step is left
        ' blank.
        If Not DGTabelaRemuneratoria.Visible Or DGTabelaRemuneratoria.Rows.Count = 0 Then
            Escalao = ""
            If Trim(txtIndice.Text) <> "" Then
                Indice = CInt(txtIndice.Text)
            End If
            If Not GBPosicaoTransitoria.Visible AndAlso IsNumeric(txtVencimentoIndice.Text) Then
                VencIndice = CDbl(txtVencimentoIndice.Text)
            End If
        Else
            ' Builds copies of the rows with cleaned dates: the blank mask "__-__-____" becomes
            ' "". An originally empty change date becomes 01-01-1900, so that the sort and the
            ' date checks have a value to work with.
            For Each dgvr As DataGridViewRow In DGTabelaRemuneratoria.Rows
                Dim ano As InovarServices.DALDTOs.DTOEscaloesPessoal
                ano = dgvr.Tag
                Dim DtAlt As String = ""
                Dim DtMud As String = ""
                If ano.DataAlteracao <> "__-__-____" Then
                    DtAlt = ano.DataAlteracao
                End If
                If ano.DataAlteracao = "" Then
                    DtAlt = New Date(1900, 1, 1).To_ddmmyyyy_ZeroPadded()
                End If
                If ano.DataMudanca <> "__-__-____" Then
                    DtMud = ano.DataMudanca
                End If
                Dim o As New InovarServices.DALDTOs.DTOEscaloesPessoal(ano.PK_PessoalEscalao, ano.FK_Escalao, ano.Escalao, ano.Anos, ano.Indice, ano.Vencimento, DtAlt, DtMud, "")
                ListaEscaloesOK.Add(o)
            Next

            ' After this sort, the last element is treated as the current step by everything
            ' below.
            ListaEscaloesOK.Sort(New ComparadorDTOEscaloesDatas)

            ' The step and index are taken from the last row only if its change date is a real
            ' date. Otherwise Escalao stays "" and Indice stays 0, which fails the teacher check
            ' below.
            If ListaEscaloesOK(ListaEscaloesOK.Count - 1).DataAlteracao IsNot DBNull.Value AndAlso
                Trim(ListaEscaloesOK(ListaEscaloesOK.Count - 1).DataAlteracao) <> "" AndAlso
                InovarMais.Core.Extensions.Dates.IsDate(ListaEscaloesOK(ListaEscaloesOK.Count - 1).DataAlteracao) Then

                Escalao = ListaEscaloesOK(ListaEscaloesOK.Count - 1).Escalao
                Indice = ListaEscaloesOK(ListaEscaloesOK.Count - 1).Indice

                ' The grid's step supplies the pay level, so the typed salary is cleared unless
                ' the transitory-position group is in use.
                If Not GBPosicaoTransitoria.Visible Then
                    VencIndice = 0
                End If
                If InovarServices.GLOBAL_.UtilService.CDateMinha(ListaEscaloesOK(ListaEscaloesOK.Count - 1).DataAlteracao).Date > DTDataMaisNovaEscalao.Date Then
                    DTDataMaisNovaEscalao = InovarServices.GLOBAL_.UtilService.CDateMinha(ListaEscaloesOK(ListaEscaloesOK.Count - 1).DataAlteracao).Date
                End If
            End If
        End If

        ' For non-teachers, a non-zero transitory index overrides the grid index in two cases. It
        ' applies when there are no rows. It also applies when the transitory date is later than
        ' the last row's date: for example, row 01-09-2019 and transitory 01-01-2020 give Indice =
        ' IndiceRTran.
        If Not _ValorDocente Then
            If IndiceRTran <> 0 AndAlso GBPosicaoTransitoria.Visible Then
                If ListaEscaloesOK.Count > 0 Then
                    If Trim(ListaEscaloesOK(ListaEscaloesOK.Count - 1).DataAlteracao) <> "" Then
                        Dim DataAltDGV As String = ListaEscaloesOK(ListaEscaloesOK.Count - 1).DataAlteracao
                        If InovarMais.Core.Extensions.Dates.IsDate(DataAltDGV) AndAlso InovarMais.Core.Extensions.Dates.IsDate(DataPosTran) Then
                            If InovarServices.GLOBAL_.UtilService.CDateMinha(DataPosTran).Date > InovarServices.GLOBAL_.UtilService.CDateMinha(DataAltDGV).Date Then
                                Indice = IndiceRTran
                            End If
                        End If
                    End If
                Else
                    Indice = IndiceRTran
                End If
            End If
        Else
            ' Teacher checks from here replace the message text (= rather than +=) and return at
            ' the first failure, so only one message is shown.
            If Indice = 0 Then
                _MsgBox.ConteudoMensagem = "Não existe Indice para o Docente."
                _MsgBox.ShowDialog()
                Return Nothing
            End If
            ' When no valid step date was found, the comparison date is still 01-01-1900, so any
            ' career start date fails while the grid is visible.
            If DataInicioCarreira <> "" AndAlso InovarMais.Core.Extensions.Dates.IsDate(DataInicioCarreira) AndAlso DGTabelaRemuneratoria.Visible Then
                If InovarServices.GLOBAL_.UtilService.CDateMinha(DataInicioCarreira).Date > DTDataMaisNovaEscalao.Date Then
                    _MsgBox.ConteudoMensagem = "A data de ingresso na carreira terá que ser menor que a data do escalão."
                    _MsgBox.ShowDialog()
                    Return Nothing
                End If
            End If
            ' The repositioning date must be on or after 01-01-2018 and not before the career
            ' start date; the 2018 check runs first.
            If InovarMais.Core.Extensions.Dates.IsDate(txtDataReposicionamento.Text) Then
                If InovarServices.GLOBAL_.UtilService.CDateMinha(txtDataReposicionamento.Text).Date < New Date(2018, 1, 1).Date Then
                    _MsgBox.ConteudoMensagem = "A data de reposicionamento tem que ser superior ou igual a 01-01-2018."
                    _MsgBox.ShowDialog()
                    Return Nothing
                End If
                If DataInicioCarreira <> "" AndAlso InovarMais.Core.Extensions.Dates.IsDate(DataInicioCarreira) Then
                    If InovarServices.GLOBAL_.UtilService.CDateMinha(txtDataReposicionamento.Text).Date < InovarServices.GLOBAL_.UtilService.CDateMinha(DataInicioCarreira).Date Then
                        _MsgBox.ConteudoMensagem = "A data de reposicionamento tem que ser superior ou igual à data de ingresso na carreira."
                        _MsgBox.ShowDialog()
                        Return Nothing
                    End If
                End If

            End If
        End If

        ' Dates that did not parse are passed as "", and the NIF is passed as a string ("0" when
        ' none). The three motive combos are converted with CInt directly, so each must hold a
        ' numeric selected value.
        Return New InovarServices.DALDTOs.DTODadosFuncSitProfissional(CategoriaProfissionalID, IdProv, CodProv, CodGr, DadosIRS.CodigoGrupo_Musica, DadosIRS.CodigoGrupo_Danca, SIT, Sit2, EscolaOndeLeccionaId, PresencaQZE, DataEntEsc, DataEntFP, VinculoFuncId, DadosIRS._VinculoEntidadeME, DataInicioVinc, DataFimVinc, Escalao, Indice, IntRemTran, IndiceRTran, VencIndice, DataPosTran, txtAcumulacao.Text, Subst, CStr(PessoalID), "", SubstInicio, SubstFim, AnosText, ChkProfessorTitular.Checked, QZP, DataInicioCarreira, DataProxMuda, chkDocContrAposAposent.Checked, If(InovarMais.Core.Extensions.Dates.IsDate(txtDataReposicionamento.Text), txtDataReposicionamento.Text, ""), EscalaoReposDefinitivo, InstituicaoEstagiario, _DadosIRS._ProfessorEstagiario, CInt(cmbMotivoAlteracaoEntidadeOrigem.SelectedValue), CInt(cmbMotivoEntradaEntidadeExercicioFuncoes.SelectedValue), CInt(cmbTipoMudancaSituacao.SelectedValue))
    End Function

    ''' <summary>
    ''' Obtém os escaloes da DGTabelaRemuneratoria
    ''' </summary>
    Public Function GuardaEscaloes(VerificaDGVisivel As Boolean) As List(Of InovarServices.DALDTOs.DTOEscaloesPessoal)

        ' Unlike SaveDadosIRS, this returns the rows' Tag objects as they are, with no mask
        ' cleaning and no sorting.
        Dim ListaEscaloesOK As New List(Of InovarServices.DALDTOs.DTOEscaloesPessoal)

        ' Callers that pass True get an empty list while the grid is hidden; passing False reads
        ' the rows regardless.
        If VerificaDGVisivel AndAlso Not DGTabelaRemuneratoria.Visible Then
            Return ListaEscaloesOK
        End If

        For Each dgvr As DataGridViewRow In DGTabelaRemuneratoria.Rows
            Dim ano As InovarServices.DALDTOs.DTOEscaloesPessoal
            ano = dgvr.Tag

            ListaEscaloesOK.Add(ano)

        Next

        Return ListaEscaloesOK

    End Function

    ''' <summary>
    ''' Runs the shared date helper with a field label and True when the box loses focus;
    ''' SaveDadosIRS calls the same helper with an empty label and False.
    ''' </summary>
    Private Sub txtDataEntrada_LostFocus(sender As Object, e As EventArgs) Handles txtDataEntrada.LostFocus
        Utils.ValidaDatasCaixas("Data Entrada Escola", txtDataEntrada, True)
    End Sub

    Private Sub txtDataEntradaFPublica_LostFocus(sender As Object, e As EventArgs) Handles txtDataEntradaFPublica.LostFocus
        Utils.ValidaDatasCaixas("Data Entrada Função Publica", txtDataEntradaFPublica, True)
    End Sub

    Private Sub txtDataPosicaoTransitoria_LostFocus(sender As Object, e As EventArgs) Handles txtDataPosicaoTransitoria.LostFocus
        Utils.ValidaDatasCaixas("Data Posição Transitória", txtDataPosicaoTransitoria, True)
    End Sub

    ''' <summary>
    ''' Shows the substitution panel only for value 1; nothing changes while Inicio is set or
    ''' nothing is selected.
    ''' </summary>
    Private Sub cmbSubstTemporaria_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSubstTemporaria.SelectedValueChanged
        If Inicio OrElse cmbSubstTemporaria.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If CInt(cmbSubstTemporaria.SelectedValue) = 1 Then
            PASubstituicao.Visible = True
        Else
            PASubstituicao.Visible = False
        End If

    End Sub

    Private Sub CmbSituacao_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbSituacao.SelectedValueChanged
        If CmbSituacao.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Try
            ' The combo's Tag holds the last value handled, so a repeated event for the same value
            ' returns early without resetting the school.
            If CStr(CmbSituacao.SelectedValue) = CStr(CmbSituacao.Tag) Then
                Exit Sub
            End If
            CmbSituacao.Tag = CmbSituacao.SelectedValue
            Dim Sit As Integer = CInt(CmbSituacao.SelectedValue)
            ' Situation 3 shows the school combo instead of the description button. Outside
            ' Inicio, it preselects the user's school in the "id##code" form that SaveDadosIRS
            ' splits.
            If Sit = 3 Then  'Em exercicio de funções (segundo informação do SADS de outro Agrupamento)
                btSituacao.Visible = False
                lblEscolaOndeLecciona.Visible = True
                CmbEscolaOndeLecciona.Visible = True
                If Not Inicio Then
                    CmbEscolaOndeLecciona.SelectedValue = UserHelper.EscolaIDEscolaMISI & "##" & sEscola.GetCodigoEscolaMISI(UserHelper.EscolaIDEscolaMISI, False)
                End If
            Else
                btSituacao.Visible = True
                lblEscolaOndeLecciona.Visible = False
                CmbEscolaOndeLecciona.Visible = False
            End If
        Catch ex As Exception
            ' Any failure while switching leaves the description button hidden.
            btSituacao.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' The dialog starts with the current description; saving in it raises GravouSituacao, handled
    ''' by AlterouDescricaoSituacao.
    ''' </summary>
    Private Sub btSituacao_Click(sender As Object, e As EventArgs) Handles btSituacao.Click
        Dim NF As New JDescricaoSituacao
        AddHandler NF.GravouSituacao, AddressOf AlterouDescricaoSituacao
        NF.descrSituacao = DadosIRS.Situacao
        NF.PopulateForm()
        NF.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores the edited text where SaveDadosIRS reads it as Sit2, and signals that there are
    ''' unsaved changes.
    ''' </summary>
    Private Sub AlterouDescricaoSituacao(Descricao As String)
        DadosIRS.Situacao = Descricao
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

    Private Sub btAdicionarEscola_Click(sender As Object, e As EventArgs) Handles btAdicionarEscola.Click
        Dim JEE As New JEscolherEscola
        AddHandler JEE.EscolheuEscola, AddressOf EscolheuNovaEscola
        JEE.PopulateForm()
        JEE.ShowDialog()
    End Sub

    ''' <summary>
    ''' The provimento combo is reloaded before selecting so that the chosen school is present. The
    ''' "id#code" value must match the split done in SaveDadosIRS.
    ''' </summary>
    Private Sub EscolheuNovaEscola(IDEscola As Integer, CodEscola As String)
        CarregaComboProvimentoEscola()
        CmbProvimento.SelectedValue = IDEscola & "#" & CodEscola
    End Sub

End Class
