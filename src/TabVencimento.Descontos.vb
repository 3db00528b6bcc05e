' Handles the discounts grid and the actions around it on the salary tab. Double-clicking a
' discount row opens an editor dialog chosen by the row's discount type code, and the new and
' delete buttons change the in-memory discount list. Recalculation and the salary-reduction action
' refresh the discounts and totals, and the reduction action also saves. Every editing path reads
' AnoMesBloqueado, which VerificaBloqueiaDados computes from the selected year, month and funding
' source and from the access profile in confp. DefineAcesso has to set confp before
' VerificaBloqueiaDados runs, because the lock reads confp.SoLeitura and the permission flags.
Imports System.ComponentModel
Imports System.Drawing
Imports InovarDAL
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Each row's Tag must hold its DTOVencimentoDesconto. Every branch follows the same sequence:
    ''' copy the keys and period into the dialog, attach a change handler, call PopulateForm, lock
    ''' the dialog when AnoMesBloqueado is set, then ShowDialog. The handler is attached before the
    ''' dialog opens, and BloqueiaDados runs after PopulateForm, so the lock applies to the
    ''' already-filled form.
    ''' </summary>
    Private Sub DGDescontos_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGDescontos.CellDoubleClick
        Dim Desc As InovarServices.DALDTOs.DTOVencimentoDesconto = DGDescontos.CurrentRow.Tag
        Select Case Desc.Tipo_Desconto
            Case 3, 33 'Desconto de ADSE
                Dim JDescADSE As New JDescontosADSE()
                JDescADSE.FKVencimento = VencDadosFunc.PK_Vencimento
                ' The optional flag is True only for code 33. Type 3 opens the same dialog with
                ' the flag False.
                JDescADSE.ADSEFacultativa = Desc.Tipo_Desconto = 33
                JDescADSE.DTODescADSE = Desc.DTO_DescADSE
                JDescADSE.AnoVencimento = cmbAno.SelectedValue
                JDescADSE.MesVencimento = cmbMes.SelectedValue
                JDescADSE.pkPessoal = FK_Pessoal
                ' A missing ADSE detail DTO means nothing has been recorded yet, so the
                ' AlterouDadosNovo path and its handler are used instead of AlterouDados.
                If Desc.DTO_DescADSE Is Nothing Then
                    AddHandler JDescADSE.AlterouDadosNovo, AddressOf AlterouDadosDescontosNovoADSE
                Else
                    AddHandler JDescADSE.AlterouDados, AddressOf AlterouDadosDescontos
                End If
                JDescADSE.PopulateForm()
                If AnoMesBloqueado Then JDescADSE.BloqueiaDados()
                JDescADSE.ShowDialog()
            Case 4 'Desconto de Caixa Geral de Aposentações
                Dim JDescCGA As New JDescontosCGA()
                JDescCGA.FKVencimento = VencDadosFunc.PK_Vencimento
                JDescCGA.PKPessoal = FK_Pessoal
                JDescCGA.AnoVenc = cmbAno.SelectedValue
                JDescCGA.MesVenc = cmbMes.SelectedValue
                JDescCGA.DTODescCGA = Desc.DTO_DescCGA
                AddHandler JDescCGA.AlterouDados, AddressOf AlterouDadosDescontosCGA
                JDescCGA.PopulateForm()
                If AnoMesBloqueado Then JDescCGA.BloqueiaDados()
                JDescCGA.ShowDialog()
            Case 5 'Desconto de Retenção na Fonte
                ' Year 2015 or later always gets the newer IRS form, and OrElse skips the service
                ' call in that case. For earlier years, the selected year and month decide through
                ' checkIRSAposJunho2014.
                If CInt(cmbAno.SelectedValue) >= 2015 OrElse UtilVencimentosService.checkIRSAposJunho2014(cmbAno.SelectedValue, cmbMes.SelectedValue) Then
                    Dim JDescIRS As New JDescontosIRS_New()
                    JDescIRS.FKVencimento = VencDadosFunc.PK_Vencimento
                    JDescIRS.DTODescIRS = Desc.DTO_DescIRS
                    If Desc.DTO_DescIRS Is Nothing Then
                        AddHandler JDescIRS.AlterouDadosNovo, AddressOf AlterouDadosDescontosNovoIRS
                    Else
                        AddHandler JDescIRS.AlterouDados, AddressOf AlterouDadosDescontos
                    End If
                    ' Unlike the older form, the newer form also receives confp, the current
                    ' access profile.
                    JDescIRS.PopulateForm(cmbAno.SelectedValue, cmbMes.SelectedValue, FK_Pessoal, PessoalDocente, cmbFF.SelectedValue, confp)
                    If AnoMesBloqueado Then JDescIRS.BloqueiaDados()
                    JDescIRS.ShowDialog()
                Else
                    Dim JDescIRS As New JDescontosIRS
                    JDescIRS.FKVencimento = VencDadosFunc.PK_Vencimento
                    JDescIRS.DTODescIRS = Desc.DTO_DescIRS
                    If Desc.DTO_DescIRS Is Nothing Then
                        AddHandler JDescIRS.AlterouDadosNovo, AddressOf AlterouDadosDescontosNovoIRS
                    Else
                        AddHandler JDescIRS.AlterouDados, AddressOf AlterouDadosDescontos
                    End If
                    JDescIRS.PopulateForm(cmbAno.SelectedValue, cmbMes.SelectedValue, FK_Pessoal, PessoalDocente, cmbFF.SelectedValue)
                    If AnoMesBloqueado Then JDescIRS.BloqueiaDados()
                    JDescIRS.ShowDialog()
                End If

            ' Same new-versus-existing handler split as ADSE and IRS, keyed on whether the
            ' supplementary IRS DTO exists.
            Case 555 'Desconto de Retenção da Fonte Suplementar
                Dim nJDescIRSSupl As New JDescontosIRSSupl()
                nJDescIRSSupl.FKVencimento = VencDadosFunc.PK_Vencimento
                nJDescIRSSupl.DTODescIRSS = Desc.DTO_DescIRSSuplementar
                If Desc.DTO_DescIRSSuplementar Is Nothing Then
                    AddHandler nJDescIRSSupl.AlterouDadosNovo, AddressOf AlterouDadosDescontosNovoIRSSupl
                Else
                    AddHandler nJDescIRSSupl.AlterouDados, AddressOf AlterouDadosDescontos
                End If
                nJDescIRSSupl.PopulateForm(cmbAno.SelectedValue, cmbMes.SelectedValue, FK_Pessoal, PessoalDocente, cmbFF.SelectedValue)
                If AnoMesBloqueado Then nJDescIRSSupl.BloqueiaDados()
                nJDescIRSSupl.ShowDialog()
            Case 12  'Segurança Social
                Dim JDescSS As New JDescontosSS()
                JDescSS.FKVencimento = VencDadosFunc.PK_Vencimento
                JDescSS.PKPessoal = FK_Pessoal
                JDescSS.AnoVenc = cmbAno.SelectedValue
                JDescSS.MesVenc = cmbMes.SelectedValue
                JDescSS.DTODescSS = Desc.DTO_DescSS
                AddHandler JDescSS.AlterouDados, AddressOf AlterouDadosDescontosSS
                JDescSS.PopulateForm()
                If AnoMesBloqueado Then JDescSS.BloqueiaDados()
                JDescSS.ShowDialog()

            Case 80
                ' For code 80, the school flag alone picks the editor. When the flag is off, the
                ' result matches the Case Else editor.
                If UserHelper.EscolaPortuguesaAngola Then
                    Dim JDescontoSimples As New JDescontoSimples_ComIncidEntid()
                    JDescontoSimples.Nome_Desconto = Desc.Abreviatura_Desconto
                    JDescontoSimples.DTODescontoSimples = Desc
                    AddHandler JDescontoSimples.AlterouDados, AddressOf AlterouDadosDescontos
                    JDescontoSimples.PopulateForm(FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral)
                    If AnoMesBloqueado Then JDescontoSimples.BloqueiaDados()
                    JDescontoSimples.ShowDialog()
                Else
                    Dim JDescontoSimples As New JDescontoSimples()
                    JDescontoSimples.Nome_Desconto = Desc.Abreviatura_Desconto
                    JDescontoSimples.DTODescontoSimples = Desc
                    AddHandler JDescontoSimples.AlterouDados, AddressOf AlterouDadosDescontos
                    JDescontoSimples.PopulateForm(FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral)
                    If AnoMesBloqueado Then JDescontoSimples.BloqueiaDados()
                    JDescontoSimples.ShowDialog()
                End If

            Case 100
                Dim JDescontoSimples As New JDescontoSimples_ComIncid
                JDescontoSimples.Nome_Desconto = Desc.Abreviatura_Desconto
                JDescontoSimples.DTODescontoSimples = Desc
                AddHandler JDescontoSimples.AlterouDados, AddressOf AlterouDadosDescontos
                JDescontoSimples.PopulateForm(FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral)
                If AnoMesBloqueado Then JDescontoSimples.BloqueiaDados()
                JDescontoSimples.ShowDialog()

            ' These three codes share one editor and the same generic change handler.
            Case 130, 140, 150
                Dim JDescontoSimples As New JDescontosSociaisPT()
                JDescontoSimples.Nome_Desconto = Desc.Abreviatura_Desconto
                JDescontoSimples.DTODescontoSimples = Desc
                AddHandler JDescontoSimples.AlterouDados, AddressOf AlterouDadosDescontos
                JDescontoSimples.PopulateForm(FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral)
                If AnoMesBloqueado Then JDescontoSimples.BloqueiaDados()
                JDescontoSimples.ShowDialog()

            Case 160  'Descontos SAD em Euros
                Dim JDescEuro As New JDescontoSimples_EuroMultM()
                JDescEuro.Nome_Desconto = Desc.Abreviatura_Desconto
                JDescEuro.DTODescontoSimples = Desc
                AddHandler JDescEuro.AlterouDados, AddressOf AlterouDadosDescontos
                JDescEuro.PopulateForm(FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral)
                If AnoMesBloqueado Then JDescEuro.BloqueiaDados()
                JDescEuro.ShowDialog()

            ' Any code not listed above opens the plain simple-discount editor with the generic
            ' handler.
            Case Else
                Dim JDescontoSimples As New JDescontoSimples()
                JDescontoSimples.Nome_Desconto = Desc.Abreviatura_Desconto
                JDescontoSimples.DTODescontoSimples = Desc
                AddHandler JDescontoSimples.AlterouDados, AddressOf AlterouDadosDescontos
                JDescontoSimples.PopulateForm(FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral)
                If AnoMesBloqueado Then JDescontoSimples.BloqueiaDados()
                JDescontoSimples.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Clicking while the period is locked does nothing and shows no message.
    ''' </summary>
    Private Sub btNovoDesconto_Click(sender As Object, e As System.EventArgs) Handles btNovoDesconto.Click
        If Not AnoMesBloqueado Then
            Dim LDescs_EmUso = New List(Of Integer)
            For Each row As DataGridViewRow In DGDescontos.Rows
                Dim DTOVencDesconto As InovarServices.DALDTOs.DTOVencimentoDesconto = row.Tag
                ' Rows of type 9 are left out, so their FK_Desconto is not reported as in use to
                ' the selection dialog. Two rows with the same FK_Desconto add it twice.
                If DTOVencDesconto.Tipo_Desconto <> 9 Then
                    LDescs_EmUso.Add(DTOVencDesconto.FK_Desconto)
                End If
            Next
            Dim JListaDirigExistentes As New JListaDescontos
            JListaDirigExistentes.FKVencimento = VencDadosFunc.PK_Vencimento
            JListaDirigExistentes.ListaDescontosEmUso = LDescs_EmUso    'Envia os descontos neste momento em uso no vencimento para a janela
            ' AdicionarDesconto receives whatever discount the user picks in the list dialog.
            AddHandler JListaDirigExistentes.AdicionouDesconto, AddressOf AdicionarDesconto
            JListaDirigExistentes.PopulateForm()
            JListaDirigExistentes.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' When locked, the click is silently ignored; VerificaBloqueiaDados also hides this button in
    ''' that state.
    ''' </summary>
    Private Sub btApagarDesconto_Click(sender As Object, e As System.EventArgs) Handles btApagarDesconto.Click
        If Not AnoMesBloqueado Then
            If DGDescontos.CurrentRow Is Nothing Then
                Utils.MostraMessageBox("Apagar Desconto", "Não seleccionou o Desconto.")
                Exit Sub
            End If
            Dim JMsgBox As New MyYesOrNoMessageBox
            JMsgBox.TituloMensagem = "Apagar Desconto"
            JMsgBox.ConteudoMensagem = "Apagar o Desconto seleccionado?"
            ' The delete runs only if the user answers Yes, and it acts on whatever row is current
            ' when that happens.
            AddHandler JMsgBox.BotaoSimClicked, AddressOf ApagaDesconto
            JMsgBox.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Changes only in-memory state: it removes the Tag object from VencDescontos and the row from
    ''' the grid, then recomputes totals. It does not call GravaDados.
    ''' </summary>
    Private Sub ApagaDesconto()
        Dim row As DataGridViewRow = DGDescontos.CurrentRow
        Dim DTOVencDesconto As InovarServices.DALDTOs.DTOVencimentoDesconto = row.Tag
        VencDescontos.Remove(DTOVencDesconto)
        DGDescontos.Rows.Remove(row)
        DGDescontos.Update()
        ActualizaTotais(True)
    End Sub

    ''' <summary>
    ''' Unlike new and delete, this click is not checked against AnoMesBloqueado here;
    ''' VerificaBloqueiaDados hides the button when locked or when the user lacks PEditar.
    ''' </summary>
    Private Sub btRecalcularDescontos_Click(sender As Object, e As System.EventArgs) Handles btRecalcularDescontos.Click
        Dim JMsgBox As New MyYesOrNoMessageBox
        JMsgBox.TituloMensagem = "Recalcular"
        JMsgBox.ConteudoMensagem = "Recalcular os Descontos?"
        AddHandler JMsgBox.BotaoSimClicked, AddressOf RecalculaDescontos
        JMsgBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' ActualizaDescontos runs before ActualizaTotais so the totals include the recalculated
    ''' discounts. The button's Tag is then reset to 0 and its white and blue look restored.
    ''' </summary>
    Private Sub RecalculaDescontos()
        Cursor = Cursors.WaitCursor
        btRecalcularDescontos.Tag = 0
        ActualizaDescontos()
        ActualizaTotais(True)
        btRecalcularDescontos.BackColor = Color.White
        btRecalcularDescontos.ForeColor = Color.FromArgb(36, 152, 181)
        Cursor = Cursors.Default
    End Sub

    Private Sub lbGravacao_DoubleClick(sender As Object, e As EventArgs) Handles lbGravacao.DoubleClick
        ' A PK_Vencimento of 0 means no salary record exists yet, so there is no log to show.
        If Not VencDadosFunc.PK_Vencimento = 0 Then
            Dim LogVencimentos As New JVencimentosLog
            LogVencimentos.AnoVenc = cmbAno.SelectedValue
            LogVencimentos.MesVenc = cmbMes.SelectedValue
            LogVencimentos.FonteFinanciamento = cmbFF.SelectedValue
            LogVencimentos.FKVencimento = VencDadosFunc.PK_Vencimento
            LogVencimentos.PKPessoal = FK_Pessoal
            LogVencimentos.PopulateForm()
            LogVencimentos.ShowDialog()
        End If
    End Sub

    'Aplicação da taxa de redução salarial ao vencimento
    Private Sub btAplicarTaxa_Click(sender As Object, e As EventArgs) Handles btAplicarTaxa.Click
        ' Allowed only when unlocked and when the selected year and month equal the active salary
        ' period. For example, selecting month 4 while the active month is 3 shows the refusal
        ' message.
        If AnoMesBloqueado Or Not CInt(cmbAno.Text) = UserHelper.VencimentosAnoActivo Or Not CInt(cmbMes.SelectedValue) = UserHelper.VencimentosMesActivo Then
            Utils.MostraMessageBox("Vencimentos", "Não é possivel aplicar a Taxa de Redução.")
            Exit Sub
        ElseIf VerificaDadosAntesDeGravar() Then
            Dim sMsg As String = "Aplicar taxa de redução salarial"
            Dim JMsgBox As New MyYesOrNoMessageBox
            JMsgBox.TituloMensagem = "Aplicar Taxa"
            JMsgBox.ConteudoMensagem = sMsg
            AddHandler JMsgBox.BotaoSimClicked, AddressOf AplicaTaxaReducao
            JMsgBox.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Computes the main reduction rate and the SFN rate, stores one of them on VencDadosFunc,
    ''' applies both, recalculates discounts, prepends a note to the observations and saves. The
    ''' rates are fractions; for example, 0.035 is reported as 3.5%.
    ''' </summary>
    Private Sub AplicaTaxaReducao()
        Cursor = Cursors.WaitCursor
        Dim TaxaReducaoSalarial As Double = ServicoVencimento.DaTaxaReducaoVencimento(cmbAno.SelectedValue, cmbMes.SelectedValue, VencAbonos, VencRubricaPrincipal, VencSFN, VencDoenca, VencCessFuncoes, False)
        Dim TaxaReducaoSalarialSFN As Double = ServicoVencimento.DaTaxaReducaoVencimentoSFN(cmbAno.Text, cmbMes.SelectedValue, VencAbonos, VencSFN)
        Dim TaxaReducaoSalarial_ As Double = 0
        If Not txtVencimento.Text = "" Then
            TaxaReducaoSalarial_ = txtVencimento.Text
        End If
        ' The main rate wins when nonzero. If the main rate is 0 and the SFN rate is 0.02, then
        ' 0.02 is stored.
        If Not TaxaReducaoSalarial = 0 Then
            VencDadosFunc.Taxa_ReducaoSalarial = TaxaReducaoSalarial
        Else
            VencDadosFunc.Taxa_ReducaoSalarial = TaxaReducaoSalarialSFN
        End If
        ServicoVencimento.AplicaTaxaReducaoSalarial(cmbAno.Text, DescontaSS, VencGeral, TaxaReducaoSalarial, TaxaReducaoSalarialSFN, PessoalDocente) '19APR2012
        ' Discounts and totals are recalculated after both rates are applied so they reflect the
        ' reduced amounts.
        RecalculaDescontos()
        Dim ObservacoesTXT As String = ""
        Dim sAuxText = ""
        ObservacoesTXT = txtObservacoes.Text
        If Not TaxaReducaoSalarial = 0 Then
            ' The fraction is turned into a percentage rounded to five decimals. For example,
            ' 0.035 gives "Aplicada taxa de redução salarial de 3.5%".
            sAuxText = "Aplicada taxa de redução salarial de " & GLOBAL_.UtilService.Arredonda(TaxaReducaoSalarial * 100, 5) & "%"
        End If
        ' When both rates are nonzero, the note has two lines separated by vbNewLine. When only
        ' the SFN rate is nonzero, the SFN line stands alone.
        If Not TaxaReducaoSalarialSFN = 0 Then
            If Trim(sAuxText) = "" Then
                sAuxText = "Aplicada taxa de redução salarial (SFN) de " & GLOBAL_.UtilService.Arredonda(TaxaReducaoSalarialSFN * 100, 5) & "%"
            Else
                sAuxText = sAuxText & vbNewLine & "Aplicada taxa de redução salarial (SFN) de " & GLOBAL_.UtilService.Arredonda(TaxaReducaoSalarialSFN * 100, 5) & "%"
            End If
        End If
        ' Observations that are blank after trimming are replaced by the note; otherwise the note
        ' goes in front, joined with "; ". Applying the rate twice therefore prepends a second
        ' note.
        If Trim(ObservacoesTXT) = "" Then
            txtObservacoes.Text = sAuxText
        Else
            txtObservacoes.Text = sAuxText & "; " & ObservacoesTXT
        End If
        ' The save includes the updated observations. The wait cursor stays on until the save
        ' returns.
        GravaDados()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads only after initial setup (Inicio False) and only when salaries are calculated per
    ''' funding source.
    ''' </summary>
    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged
        If Not Inicio AndAlso CalculaVencComBaseFonteFinanc Then
            If Not cmbAno.SelectedItem Is Nothing AndAlso Not cmbMes.SelectedItem Is Nothing AndAlso Not cmbFF.SelectedItem Is Nothing Then
                ' cmbFF.Tag remembers the last funding source loaded, so reselecting the same
                ' value does not reload. An empty Tag converts to 0 through CInt.
                If CInt(cmbFF.Tag) <> CInt(cmbFF.SelectedValue) Then
                    cmbFF.Tag = cmbFF.SelectedValue
                    ' Passes -1 in the schedule argument, whereas RecalculaVencimentoPeloHorario
                    ' passes the typed schedule.
                    PreencheVencimento(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue, -1)
                End If
            End If
        End If
    End Sub

    'Valor do Horário
    Private Sub txtHorario_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHorario.EnterKeyDown
        ' The box is read-only when locked or when a salary record already exists, so this path is
        ' only reachable for a new record.
        If Not txtHorario.ReadOnly Then
            If Not cmbAno.SelectedItem Is Nothing AndAlso Not cmbMes.SelectedItem Is Nothing AndAlso _
                Not cmbFF.SelectedItem Is Nothing Then
                ' Blank or non-numeric input is ignored without a message. This check guarantees a
                ' numeric value when the confirmation leads to PreencheVencimento.
                If Not Trim(txtHorario.Text) = "" AndAlso IsNumeric(txtHorario.Text) Then
                    Dim JMsgBox As New MyYesOrNoMessageBox
                    JMsgBox.TituloMensagem = "Vencimento"
                    JMsgBox.ConteudoMensagem = "Calcular Vencimento com base neste horário?"
                    AddHandler JMsgBox.BotaoSimClicked, AddressOf RecalculaVencimentoPeloHorario
                    JMsgBox.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub RecalculaVencimentoPeloHorario()
        Cursor = Cursors.WaitCursor
        ' Rebuilds the salary for the current year, month and funding source using the schedule
        ' typed in txtHorario.
        PreencheVencimento(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue, txtHorario.Text)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the lock in stages. First comes the service's lock for the school, year and month. A
    ''' read-only profile then forces it on; otherwise a user who is neither administrator nor
    ''' Inovar, at a school using process management without the salary variant, and who is not the
    ''' designated responsible, is locked. If nothing has been selected for year or month, the
    ''' earlier state and UI are left as they were.
    ''' </summary>
    Private Sub VerificaBloqueiaDados()
        If Not cmbAno.SelectedItem Is Nothing AndAlso Not cmbMes.SelectedItem Is Nothing Then
            AnoMesBloqueado = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue)
            If confp.SoLeitura Then
                AnoMesBloqueado = True
            Else
                If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaInovar AndAlso UserHelper.EscolaUsaGestaoProcessos AndAlso Not UserHelper.EscolaUsaGestaoProcessosVenc AndAlso UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                    AnoMesBloqueado = True
                End If
            End If
            ' Runs only while still unlocked, so it can add a lock but never remove one. A funding
            ' source whose salary sheets already have a payment becomes locked.
            If Not AnoMesBloqueado AndAlso Not cmbFF.SelectedItem Is Nothing Then
                Dim iServiceModel = New UtilVencimentosFolhas
                AnoMesBloqueado = iServiceModel.CheckFolhasVencimentosJaTemPagamento(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
            End If
            txtHorario.ReadOnly = AnoMesBloqueado
            ' When unlocked, the schedule is editable only for a new record (PK_Vencimento 0).
            If Not AnoMesBloqueado Then txtHorario.ReadOnly = (Not VencDadosFunc.PK_Vencimento = 0)
            cmbActividade.Enabled = Not AnoMesBloqueado
            btNovoAbono.Visible = Not AnoMesBloqueado AndAlso confp.PCriar
            btNovoDesconto.Visible = Not AnoMesBloqueado AndAlso confp.PCriar
            btApagarDesconto.Visible = Not AnoMesBloqueado AndAlso confp.PApagar
            txtObservacoes.Enabled = Not AnoMesBloqueado
            ' Saving needs create or edit rights. The other buttons each follow a single
            ' permission flag, and all of them are hidden while locked.
            btnGravar.Visible = Not AnoMesBloqueado AndAlso (confp.PCriar OrElse confp.PEditar)
            btRecalcularDescontos.Visible = Not AnoMesBloqueado AndAlso confp.PEditar
            btnApagar.Visible = Not AnoMesBloqueado AndAlso confp.PApagar
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides every text box, label, button, grid, combo box and group box at any depth of
    ''' the control tree, except the two buttons named in RecurseVisible.
    ''' </summary>
    Public Sub SetVisibleTo(ByVal state As Boolean)
        RecurseVisible(Me, state)
    End Sub

    Private Sub RecurseVisible(container As Control, state As Boolean)
        For Each ctl As Control In container.Controls
            ' Excluded controls are skipped entirely, so their children are neither changed nor
            ' visited. Controls of other types are not toggled themselves, but their children
            ' still are.
            If Not {btSetembro.Name, btAplicarTaxa.Name}.Contains(ctl.Name) Then
                If ctl.HasChildren Then
                    RecurseVisible(ctl, state)
                End If
                If TypeOf ctl Is Gizmox.WebGUI.Forms.TextBox Then
                    ctl.Visible = state
                End If
                If TypeOf ctl Is Gizmox.WebGUI.Forms.Label Then
                    ctl.Visible = state
                End If
                If TypeOf ctl Is Gizmox.WebGUI.Forms.Button Then
                    ctl.Visible = state
                End If
                If TypeOf ctl Is Gizmox.WebGUI.Forms.DataGridView Then
                    ctl.Visible = state
                End If
                If TypeOf ctl Is Gizmox.WebGUI.Forms.ComboBox Then
                    ctl.Visible = state
                End If
                If TypeOf ctl Is Gizmox.WebGUI.Forms.GroupBox Then
                    ctl.Visible = state
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inovar and administrator users get a fixed full-access configuracaodeAcesso. Everyone else
    ''' gets the profile whose parent menu equals Grupo and whose submenu equals NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()

        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        ElseIf UserHelper.TipoUtilizadorProgramaAdministrador Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            ' Without total access, the reduction-rate button follows PEditar. With total access,
            ' its visibility is left unchanged.
            If Not confp.AcessoTotal Then
                btAplicarTaxa.Visible = confp.PEditar
            End If
        End If


    End Sub


End Class
