' Runs the pay-position part of the staff member's situation form. It fills the steps grid from a
' category's pay table or from the member's own steps, or, with no grid, keeps the index and its
' base pay in step. It recalculates days in the current step from the latest alteration date found
' in the grid, and restricts editing of fields when IGEFE data exists. It also manages trainee
' teachers and opens the JGrupoMusicaDanca and JVinculoEntidade dialogs. Each grid row's Tag holds
' its DTO, which later code casts back. Changes saved in the dialogs, and trainee deletions, raise
' ColocaBotaoGravarVermelho so the host can flag unsaved data.
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Partial Public Class DadosIrsPosicaoRemuneratoria
    Inherits Pessoal.UserControlWithAnoLectivo


    Public Delegate Sub ColocaBotaoGravarVermelhoEventHandler()



#Region "Método Handle dos eventos"
    ''' <summary>
    ''' After this runs, double-clicks on the pay grid no longer reach their handler and btSituacao
    ''' stays disabled. Nothing here restores either.
    ''' </summary>
    Public Sub BloqueiaHandlers()
        RemoveHandler Me.DGTabelaRemuneratoria.CellDoubleClick, AddressOf Me.DGTabelaRemuneratoria_CellDoubleClick

        Me.btSituacao.Enabled = False
    End Sub
#End Region


#Region "txtIndice_EnterKeyDown"

Private Sub txtIndice_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtIndice.EnterKeyDown
  CheckMudancaIndiceManual()
End Sub

  ''' <summary>
  ''' Runs only on Enter in txtIndice; blank or non-numeric text is ignored.
  ''' </summary>
  Private Sub CheckMudancaIndiceManual()
    If Not Trim(txtIndice.Text) = "" Then
      If IsNumeric(txtIndice.Text) Then
        ' The flag is sticky: once a manual change was seen, every later Enter recalculates, even
        ' if the index is typed back to the saved value.
        If _DadosIRS.Indice <> CInt(Me.txtIndice.Text) OrElse Me._MudouIndiceAtualtxt = True Then
          Me._MudouIndiceAtualtxt = True

          ' Reset first so a non-teaching member ends with "0", while a teacher gets the pay
          ' looked up for the typed index.
          Me.txtVencimentoIndice.Text = "0"
          If Me._ValorDocente = True Then
            Dim sPessoal As New PessoalServiceNew
            Me.txtVencimentoIndice.Text = sPessoal.GetVencimentoDoIndice_D(CInt(txtIndice.Text))
          End If
        End If
      End If
    End If
  End Sub

#End Region




#Region "Botão abrir janela Grupo Música Dança"

''' <summary>
''' DadosIRS is handed to the dialog; its GravouGrupo signal is routed to AlterouValores so the host
''' learns of the change.
''' </summary>
Private Sub btGrupoMusicaDanca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btGrupoMusicaDanca.Click
  Dim f As New JGrupoMusicaDanca
  f.dtoDadosSitProf = Me.DadosIRS
  AddHandler f.GravouGrupo, AddressOf AlterouValores
  f.PopulateForm()
  f.ShowDialog()
End Sub
  ''' <summary>
  ''' Shared change callback for the group and bond dialogs.
  ''' </summary>
  Private Sub AlterouValores()
    RaiseEvent ColocaBotaoGravarVermelho()
  End Sub
#End Region

#Region "Botão abrir janela Vinculo Entidade"

Private Sub btVinculoEntidade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btVinculoEntidade.Click

  Dim f As New JVinculoEntidade
  f.dtoDadosSitProf = Me.DadosIRS
  AddHandler f.GravouVinculo, AddressOf AlterouValores

  f.PopulateForm()
  f.ShowDialog()

End Sub

#End Region

#Region "DIAS ESCALÃO"

  ''' <summary>
  ''' The recalculation runs only from the confirmation box's Sim button; closing it any other way
  ''' leaves the days unchanged.
  ''' </summary>
  Private Sub btRecalcularDiasEscalao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRecalcularDiasEscalao.Click

    Dim strMensagem As String = "Recalcular dias de permanência no escalão?" & vbNewLine & " (Os dias serão calculados com base nos dados do Registo Biográfico)"
    Dim msgConfirmacao As New MyYesOrNoMessageBox
    msgConfirmacao.TituloMensagem = "Recalcular Dias"
    msgConfirmacao.ConteudoMensagem = strMensagem
    AddHandler msgConfirmacao.BotaoSimClicked, AddressOf RecalculaDiasPermanenciaEscalao
    msgConfirmacao.ShowDialog()

  End Sub

  ''' <summary>
  ''' Finds the latest alteration date among the grid's steps and passes it, with the transitional
  ''' position date text, to the service that counts days in the step. The result goes into
  ''' txtAnosPermanenciaEscalao.
  ''' </summary>
  Private Sub RecalculaDiasPermanenciaEscalao()

    Me.Cursor = Cursors.WaitCursor

    Dim DataReposicionamentoDataGrid As String = ""
    Dim DiasEscalao As Long

    ' With the grid hidden no alteration date is sought, and an empty string is passed to the
    ' service.
    If Me.DGTabelaRemuneratoria.Visible Then

      ' The year 1900 value marks "no date found". For rows dated 15-09-2019 and 01-09-2021,
      ' 01-09-2021 is kept and sent in short date form. If every row's date is empty, the empty
      ' string is sent.
      Dim MaiorDataAlteracao As Date = New Date(1900, 1, 1)
      For Each r As DataGridViewRow In Me.DGTabelaRemuneratoria.Rows
        Dim Escalao As DTOEscaloesPessoal = DirectCast(r.Tag, DTOEscaloesPessoal)
        If Not Escalao.DataAlteracao = "" Then
          Dim Data As Date = UtilService.CDateMinha(Escalao.DataAlteracao)
          If Data > MaiorDataAlteracao Then
            MaiorDataAlteracao = Data
          End If
        End If
      Next

      If MaiorDataAlteracao.Date <> New Date(1900, 1, 1) Then
        DataReposicionamentoDataGrid = MaiorDataAlteracao.ToShortDateString
      End If

    End If
    
    DiasEscalao = New TempoServicoService().GetNumDiasPermanenciaEscalao(Me._PK_Funcionario, UserHelper.EscolaEscolaContinente, Me._ValorDocente, DataReposicionamentoDataGrid, txtDataPosicaoTransitoria.Text)
    Me.txtAnosPermanenciaEscalao.Text = DiasEscalao
    Me.Cursor = Cursors.Default

  End Sub
#End Region


  ''' <summary>
  ''' Shows the trainee box only for a category the tab service reports as trainee. The universities
  ''' are loaded before the saved institution is selected, so SelectedValue has an item to match.
  ''' With no category selected, the box is left as it was.
  ''' </summary>
  Private Sub CheckEstagiario()
    If Not Me.CmbCategoriaProfissional.SelectedItem Is Nothing Then
      Dim CategoriaProf As Integer = CInt(Me.CmbCategoriaProfissional.SelectedValue)
      Dim ret As Boolean = Me.sTab.CheckCategoriaProfissionalEstagiario(CategoriaProf)
      If ret = True Then
        CarregaComboUniversidades()
        Me.cmbEstagioInstituicao.SelectedValue = Me._DadosIRS._EstagioProfInstituicao
        Me.GBEstagiario.Visible = True
      Else
        Me.GBEstagiario.Visible = False
      End If
    End If
  End Sub

#Region "Check Bloqueio IGEFE"
    ''' <summary>
    ''' Can only disable: a control that is already disabled stays so, and an enabled one follows
    ''' _RegistoEditado. Without IGEFE data nothing changes.
    ''' </summary>
    Public Sub CheckBloqueioIGEFE()
        If Not Me._dtoIGEFE Is Nothing Then

            If Me.txtDataCarreira.Enabled = True Then
                Me.txtDataCarreira.Enabled = Me._dtoIGEFE._RegistoEditado
            End If

            If Me.txtDataReposicionamento.Enabled = True Then
                Me.txtDataReposicionamento.Enabled = Me._dtoIGEFE._RegistoEditado
            End If

            If Me.cmbEscReposDefin.Enabled = True Then
                Me.cmbEscReposDefin.Enabled = Me._dtoIGEFE._RegistoEditado
            End If

        End If
    End Sub

    ''' <summary>
    ''' True only when IGEFE data exists, is not marked edited, and the given step holds the latest
    ''' valid alteration date in the grid. Example: steps with FK 3 (01-01-2020) and FK 4
    ''' (01-01-2021). Checking FK 3 starts at 2020, matches its own row, then moves to the 2021 row,
    ''' so the result is False. Checking FK 4 skips the 2020 row and matches only itself, so the
    ''' result is True.
    ''' </summary>
    Private Function CheckBloqueioIGEFE_Escaloes(ByVal Escalao As DTOEscaloesPessoal) As Boolean

        If Me._dtoIGEFE Is Nothing Then
            Return False
        ElseIf Me._dtoIGEFE._RegistoEditado = True Then
            Return False
        ElseIf Escalao.DataAlteracao = "" Then
            Return False
        ElseIf Dates.IsDate(Escalao.DataAlteracao) = False Then
            Return False
        Else
            Dim datAlteracaotxt As Date = UtilService.CDateMinha(Escalao.DataAlteracao)
            ' Holds the FK of the latest-dated step; it stays 0 if no row reaches the given step's
            ' date.
            Dim ExistemAlteracoes As Integer = 0
            Dim MaiorDataAlteracao As Date = datAlteracaotxt

            For Each r As DataGridViewRow In Me.DGTabelaRemuneratoria.Rows
                Dim EscalaoTemp As DTOEscaloesPessoal = DirectCast(r.Tag, DTOEscaloesPessoal)
                If Not EscalaoTemp.DataAlteracao = "" Then
                    If Dates.IsDate(EscalaoTemp.DataAlteracao) Then
                        ' The latest date wins; on equal dates, the later row in grid order.
                        If UtilService.CDateMinha(EscalaoTemp.DataAlteracao).Date >= MaiorDataAlteracao Then
                            ExistemAlteracoes = EscalaoTemp.FK_Escalao
                            MaiorDataAlteracao = UtilService.CDateMinha(EscalaoTemp.DataAlteracao).Date
                        End If
                    End If
                End If
            Next

            If ExistemAlteracoes = Escalao.FK_Escalao Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

#End Region

  Private Sub btNovoEstagio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovoEstagio.Click
    ' The blank record is added to the list before the dialog opens, so the dialog fills an entry
    ' that already belongs to DadosIRS.
    Dim RegEstagio As New DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario(0, "", 0)
    Me._DadosIRS._ProfessorEstagiario.Add(RegEstagio)

    Dim f As New JProfessorEstagiario
    AddHandler f.GravouEstagio, AddressOf AlterouProfessorEstagiario
    f.PopulateForm(RegEstagio)
    f.ShowDialog()
  End Sub

  Private Sub DGProfEstagiario_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGProfEstagiario.CellDoubleClick
    ' Header clicks arrive with row index -1 and are ignored.
    If e.RowIndex >= 0 Then
      If Not Me.DGProfEstagiario.Rows.Count = 0 Then

        Dim row As DataGridViewRow = Me.DGProfEstagiario.Rows(e.RowIndex)
        Dim RegEstagio As DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario = DirectCast(row.Tag, DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario)

        Dim f As New JProfessorEstagiario
        AddHandler f.GravouEstagio, AddressOf AlterouProfessorEstagiario
        f.PopulateForm(RegEstagio)
        f.ShowDialog()
      End If
    End If

  End Sub


  ''' <summary>
  ''' Refills the trainee grid from DadosIRS, then flags unsaved data.
  ''' </summary>
  Private Sub AlterouProfessorEstagiario()
    FillProfessorEstagiario()
    RaiseEvent ColocaBotaoGravarVermelho()
  End Sub

  Private Sub btApagarEstagio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarEstagio.Click
    If Not Me.DGProfEstagiario.Rows.Count = 0 Then

      ' The deletion itself waits for the Yes callback of the confirmation.
      If Me.DGProfEstagiario.CurrentRow Is Nothing Then
        MyMsg.W("Não indicou o registo que pretende apagar.")
      Else
        MyMsg.YN("Apagar o registo selecionado", AddressOf ApagaEstagio)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Removes the record from the in-memory list and deletes it at once through the service by its
  ''' key, logging the user's IP. The grid is then rebuilt from the list.
  ''' </summary>
  Private Sub ApagaEstagio()
    Me.Cursor = Cursors.WaitCursor

    Dim RegEstagio As DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario = DirectCast(Me.DGProfEstagiario.CurrentRow.Tag, DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario)
    Me._DadosIRS._ProfessorEstagiario.Remove(RegEstagio)

    Dim sPessoal As PessoalServiceNew
    sPessoal = New PessoalServiceNew
    sPessoal.DeleteProfessorEstagiario(RegEstagio._PKPessoalProfEstagiario, UserHelper.LogUtilizadorIP)

    FillProfessorEstagiario()

    RaiseEvent ColocaBotaoGravarVermelho()
    Me.Cursor = Cursors.Default
  End Sub


#Region "Listas e grelhas"
  ''' <summary>
  ''' String IDs, because these combos use composite keys such as "id#code".
  ''' </summary>
  Private Shared Function TabelaIDDescricao() As DataTable
    Dim t As New DataTable
    t.Columns.Add("ID", GetType(String))
    t.Columns.Add("Descricao", GetType(String))
    Return t
  End Function

  ''' <summary>Names the members before the list, so that the item a new list first selects already gives its key to the handlers (CmbSituacao's).</summary>
  Private Shared Sub Liga(Combo As ComboBox, Tabela As DataTable)
    Combo.DisplayMember = "Descricao"
    Combo.ValueMember = "ID"
    Combo.DataSource = Tabela.DefaultView
    ' The combo is left with no selection after binding, so callers must set SelectedValue to show
    ' a record's choice.
    Combo.SelectedItem = Nothing
  End Sub

  ''' <summary>The transitional pay intervals (0: none).</summary>
  Private Sub CarregaIntervaloRemunTransitoria()
    Dim t As New DataTable
    t.Columns.Add("ID", GetType(Integer))
    t.Columns.Add("Descricao", GetType(String))
    t.Rows.Add(0, "--")
    ' IDs 1 to 10 read "1.º intervalo" to "10.º intervalo"; 0 is the "--" row.
    For i = 1 To 10
      t.Rows.Add(i, i & ".º intervalo")
    Next
    Liga(cmbIntervaloRemunTransitoria, t)
  End Sub

  ''' <summary>The professional situations; 3 is service at another cluster as its administrative services report it.</summary>
  Private Sub CarregaComboSituacao()
    Dim t As New DataTable
    t.Columns.Add("ID", GetType(Integer))
    t.Columns.Add("Descricao", GetType(String))
    t.Rows.Add(1, "Em exercício de funções")
    t.Rows.Add(2, "Em exercício de funções noutra escola")
    t.Rows.Add(3, "Em exercício de funções (segundo informação do SADS de outro Agrupamento)")
    t.Rows.Add(4, "Licença sem vencimento")
    t.Rows.Add(5, "Outra situação")
    Liga(CmbSituacao, t)
  End Sub

  ''' <summary>The clusters and schools where the staff member teaches or works ("id##MISI code").</summary>
  Private Sub CarregaComboEscolaLecciona()
    Liga(CmbEscolaOndeLecciona, sEscola.DaListaEscolasAgrupamentosMISI("##"))
  End Sub

  ''' <summary>The school of the staff member's placement ("id#MISI code").</summary>
  Private Sub CarregaComboProvimentoEscola()
    cmbQZPNovo.Visible = False
    cmbQZPNovo.DataSource = Nothing
    ' The full width is restored whenever the second QZP combo is hidden, since the QZP layout
    ' shrinks this combo.
    CmbProvimento.Width = 157
    Liga(CmbProvimento, sEscola.DaListaEscolasAgrupamentosMISI("#"))
  End Sub

  ''' <summary>A QZP teacher is placed in a zone board: the placement lists the boards, and the new board is asked too.</summary>
  Private Sub CarregaComboProvimentoQZP()
    Dim t = TabelaIDDescricao()
    Dim novo As New DataTable
    novo.Columns.Add("ID", GetType(Integer))
    novo.Columns.Add("Descricao", GetType(String))
    ' Each zone feeds both lists: the placement list gets a string key "PK#code", the new-zone
    ' list the integer PK alone.
    For Each zona As InovarServices.DALDTOs.DTOQZP In ServicoComboBox.DaListaQZP(UserHelper.EscolaEscolaContinente)
      t.Rows.Add(zona.PK_QZP & "#" & zona.CodQZP, "(" & zona._NumeroQZP & ") " & zona.QZP)
      novo.Rows.Add(zona.PK_QZP, "(" & zona._NumeroQZP & ") " & zona.QZP)
    Next
    Liga(CmbProvimento, t)
    ' The combo ends 4 pixels before cmbQZPNovo. For example, with cmbQZPNovo at Left 300 and this
    ' combo at Left 100, the width becomes 196.
    CmbProvimento.Width = cmbQZPNovo.Left - CmbProvimento.Left - 4
    Liga(cmbQZPNovo, novo)
    cmbQZPNovo.Visible = True
  End Sub

  ''' <summary>Non-teaching staff on the mainland are placed in a district ("id#id").</summary>
  Private Sub CarregaComboProvimentoDistritos()
    cmbQZPNovo.Visible = False
    cmbQZPNovo.DataSource = Nothing
    CmbProvimento.Width = 157
    Dim t = TabelaIDDescricao()
    For Each d In ServicoComboBox.DaListaDistritos()
      ' The district PK fills both sides of the key, giving the same "id#id" shape as the other
      ' placement lists.
      t.Rows.Add(d.PK_Distrito & "#" & d.PK_Distrito, d.Distrito)
    Next
    Liga(CmbProvimento, t)
  End Sub

  ''' <summary>
  ''' The pay-position grid: the staff member's own steps, or, for a new record or a new category (Nova), the steps of the
  ''' category's pay table (teachers: the teaching career, but for the second-level category) with no dates yet.
  ''' </summary>
  Private Sub FillDGPosicaoRemuneratoria(IDCategoria As Integer, Nova As Boolean)
    Dim escaloes As List(Of DTOEscaloesPessoal)
    If Nova Then
      escaloes = ServicoPessoal.DaTabelaEscaloes(If(_ValorDocente AndAlso IDCategoria <> _FkCategoriaDocenteNivel2, -10, IDCategoria))
      ' A pay-table template has no position of its own, so each new step's position starts equal
      ' to its step number.
      escaloes.ForEach(Sub(esc) esc.Posicao_Remuneratoria = esc.Escalao)
    Else
      escaloes = ServicoPessoal.DaListaEscaloesPessoalExistente(_PK_Funcionario, IDCategoria)
    End If
    ' Cleared first, so a category change never mixes old and new steps.
    DGTabelaRemuneratoria.Rows.Clear()
    For Each esc In escaloes
      ' Empty dates are shown as the "__-__-____" mask; the step's PK and FK are kept in the last
      ' two cells.
      Dim i = DGTabelaRemuneratoria.Rows.Add(esc.Posicao_Remuneratoria, esc.Escalao, esc.Anos, esc.Indice, esc.Vencimento,
                                             If(esc.DataAlteracao = "", "__-__-____", esc.DataAlteracao), If(esc.DataMudanca = "", "__-__-____", esc.DataMudanca),
                                             esc.PK_PessoalEscalao, esc.FK_Escalao)
      ' The Tag is what RecalculaDiasPermanenciaEscalao, CheckBloqueioIGEFE_Escaloes and the save
      ' path read back.
      DGTabelaRemuneratoria.Rows(i).Tag = esc
    Next
    ' The grid and the index fields are exclusive: showing the grid hides the index entry.
    DGTabelaRemuneratoria.Visible = True
    lbIndice.Visible = False
    txtIndice.Visible = False
    txtVencimentoIndice.Visible = False
  End Sub

  ''' <summary>
  ''' Same grid fill, with no variation.
  ''' </summary>
  Private Sub FillDGPosicaoRemuneratoria_Angola(IDCategoria As Integer, Nova As Boolean)
    FillDGPosicaoRemuneratoria(IDCategoria, Nova)
  End Sub

  ''' <summary>The steps as the grid holds them.</summary>
  Public Function GetTabelaEscaloes() As List(Of DTOEscaloesPessoal)
    Return GuardaEscaloes(False)
  End Function

  ''' <summary>
  ''' Without a step table the base pay comes from the index, beside which it shows: a teacher's from the teaching career's
  ''' step of that index (looked up again when Recalcula), a non-teaching staff member's as typed.
  ''' </summary>
  Private Sub VerificaSeTemVencimentoBasePeloIndice(Recalcula As Boolean)
    txtVencimentoIndice.Visible = Not DGTabelaRemuneratoria.Visible
    txtVencimentoIndice.Enabled = Not _ValorDocente
    ' IsNumeric guards the CInt, which would otherwise throw on typed text.
    If Recalcula AndAlso _ValorDocente AndAlso IsNumeric(txtIndice.Text) Then
      txtVencimentoIndice.Text = New PessoalServiceNew().GetVencimentoDoIndice_D(CInt(txtIndice.Text))
    End If
  End Sub

  ''' <summary>The option "contracted after retirement" is for teachers whose bond is not of the school's board.</summary>
  Private Sub CheckMostraOpcaoDocContrAposent()
    ' Hidden when no bond is selected.
    chkDocContrAposAposent.Visible = _ValorDocente AndAlso cmbVinculo.SelectedItem IsNot Nothing AndAlso
                                     Not ServicoPessoal.VerificaPessoalDoQuadroPeloVinculo_ParaEscaloes(CInt(cmbVinculo.SelectedValue), True)
  End Sub

  ''' <summary>The trainee teachers the teacher supervises.</summary>
  Private Sub FillProfessorEstagiario()
    DGProfEstagiario.Rows.Clear()
    For Each est In DadosIRS._ProfessorEstagiario
      ' Rows.Add returns the new row's index, which is used to tag that row with its record for
      ' the double-click and delete handlers.
      DGProfEstagiario.Rows(DGProfEstagiario.Rows.Add(est._Semestre, est._Orientador)).Tag = est
    Next
  End Sub
#End Region

End Class
