' Builds the form's lookup lists as two-column ID/Descricao DataTables and binds each table's
' DefaultView to a combo box. It also fills the absences grid, copies the previous year's record
' into the fields when a new year is entered, and computes how many days an absence deducts. The
' category list is filtered by the value currently chosen in cmbVinculo, so the link combo should
' be bound and set before categories are loaded. Copying the previous year assigns SelectedValue
' on cmbVinculo and cmbGrupo, so it depends on those combos already holding their lists and on
' listaTemposServico being set.
Imports InovarDiretorHelper
Imports InovarMais
Imports Componentes_Pessoal
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports i9.Notifications.UI
Imports Gizmox.WebGUI.Common.Resources

Partial Public Class JTempoServico
    Inherits InovarMais.Core.Web.FormBase

#Region "Campos"

#End Region

#Region "Eventos"

#End Region

#Region "Propriedades"

    ''' <summary>
    ''' Browsable(False) keeps these properties out of the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property Tempo As DTOPessoalTempoServico

    ''' <summary>
    ''' Records searched by CopiaDadosUltimoRegisto to find the entry for the year before the one
    ''' selected.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property listaTemposServico As List(Of DTOPessoalTempoServico)

#End Region

#Region "Carrega Combos"

    Private Sub CarregaComboCategoriasProf()

        Dim tb_categoriasProf As New DataTable
        tb_categoriasProf.Columns.Add("ID", GetType(Integer))
        tb_categoriasProf.Columns.Add("Descricao", GetType(String))
        tb_categoriasProf.AcceptChanges()

        'Preenche Combo com linha vazia inicial
        tb_categoriasProf.Rows.Add(0, " ")

        ' Stays 0 when no link is selected, and 0 is then passed as the link filter for the
        ' category query.
        Dim IDVinculo_Selecionado As Integer = 0
        If Me.cmbVinculo.SelectedItem IsNot Nothing Then
            IDVinculo_Selecionado = Me.cmbVinculo.SelectedValue
        End If

        ' The service filters by staff type, the school-region flags and the chosen link, so the
        ' list changes whenever the link changes.
        For Each catProf As DTOCategoriaProfissional In ServicoComboBox.DaListaCategoriasProfissionais(Me.Docente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola, IDVinculo_Selecionado, UserHelper.EscolaPortuguesaCaboVerde)
            tb_categoriasProf.Rows.Add(catProf.PK_Categoria, catProf.Categoria)
            tb_categoriasProf.AcceptChanges()
        Next

        Me.cmbCategoriaProfissional.DataSource = tb_categoriasProf.DefaultView
        Me.cmbCategoriaProfissional.DisplayMember = "Descricao"
        Me.cmbCategoriaProfissional.ValueMember = "ID"
        Me.cmbCategoriaProfissional.SelectedItem = CInt(-1)

    End Sub

    ''' <summary>
    ''' Caso esteja a registar o tempo de serviço de um novo ano lectivo (o ano não existe) ... 
    ''' ... preenche alguns campos com os valores existentes no registo do ano anterior
    ''' </summary>
    Private Sub CopiaDadosUltimoRegisto()

        ' A null or empty list leaves every field as it is.
        If Me.listaTemposServico IsNot Nothing AndAlso Me.listaTemposServico.Count <> 0 Then

            If Me.CmbAnoLectivo.SelectedItem IsNot Nothing Then
                Dim Ano_Selecionado As Integer = Me.CmbAnoLectivo.SelectedValue()

                Dim TEmpoServ_UltRegisto As DTOPessoalTempoServico = Nothing
                For Each TempoServ As DTOPessoalTempoServico In Me.listaTemposServico
                    ' Takes the first record whose Ano is exactly one less than the selected year;
                    ' when there is no such record, nothing is copied.
                    If TempoServ.Ano = Ano_Selecionado - 1 Then
                        TEmpoServ_UltRegisto = TempoServ
                        Exit For
                    End If
                Next

                '   DADOS A DUPLICAR DO ANO ANTERIOR.. 
                If TEmpoServ_UltRegisto IsNot Nothing Then
                    ' Only school, this-school flag, link, the three schedule fields, full
                    ' schedule and group are carried over; every other field keeps its current
                    ' value.
                    Me.TxtEscola.Text = TEmpoServ_UltRegisto.Escola
                    Me.ckbNestaEscola.Checked = TEmpoServ_UltRegisto.Esta_Escola
                    Me.cmbVinculo.SelectedValue = TEmpoServ_UltRegisto.FK_Vinculo
                    Me.txtHorario111.Text = TEmpoServ_UltRegisto.Horario_FF111
                    Me.txtHorario123.Text = TEmpoServ_UltRegisto.Horario_FF123
                    Me.txtHorario242.Text = TEmpoServ_UltRegisto.Horario_FF242
                    Me.txtHorarioCompleto.Text = TEmpoServ_UltRegisto.Horario_Completo
                    Me.cmbGrupo.SelectedValue = TEmpoServ_UltRegisto.FK_Grupo

                End If

            End If
        End If

    End Sub

    Private Sub CalculaDescontoDiasFaltas(ByVal IDFalta As Integer, ByVal Dias As Integer)
        ' Zero days returns 0 without calling the absences service.
        If Dias = 0 Then
            Me.txtDiasDescontar.Text = "0"
            Exit Sub
        End If

        ' The service result supplies the absence's own ID and the two flags that decide how days
        ' are deducted.
        Dim INFO_Falta As DTOFaltaDescontoTempoServ = Me.ServicoFaltas.VerificaTipoDescontoFalta(IDFalta)
        If INFO_Falta Is Nothing Then
            Me.txtDiasDescontar.Text = "0"
            Exit Sub
        End If

        Dim lFaltasNãoDescontam As New List(Of Integer)
        ' Any absence whose FK_Falta is in this list deducts 0 days, whatever its flags say.
        lFaltasNãoDescontam.AddRange({13, 14, 15, 16, 24, 25, 26, 69})
        If lFaltasNãoDescontam.Contains(INFO_Falta.FK_Falta) Then
            Me.txtDiasDescontar.Text = "0"
            Exit Sub
        End If

        '   COMO OU NÃO DESCONTAM? ... CASE COM O STR DA FALTA ANALISADA..
        Select Case True
            Case INFO_Falta.Antig_30Mais
                ' Only days beyond 30 are deducted, e.g. 45 days gives 15 and 20 days gives 0.
                If Dias > 30 Then
                    Me.txtDiasDescontar.Text = Dias - 30
                Else
                    Me.txtDiasDescontar.Text = "0"
                End If

            Case INFO_Falta.Antig_Total
                ' Every day of the absence is deducted, e.g. 12 days gives 12.
                Me.txtDiasDescontar.Text = Dias
            ' With neither flag set, the absence deducts nothing.
            Case Else
                Me.txtDiasDescontar.Text = "0"
        End Select


    End Sub

    Private Sub PreencheFaltas(ListaFaltas As List(Of DTOPessoalTempoServFaltas))
        '   LIMPA GRID
        Me.DGFaltas.Clear()

        For Each Falta As DTOPessoalTempoServFaltas In ListaFaltas
            ' Columns follow the grid's order: name, days, periods, days to deduct, periods to
            ' deduct.
            Me.DGFaltas.Rows.Add(Falta.Nome_Falta, Falta.Dias_Falta, Falta.Tempos_Falta, Falta.Descontar_Dias, Falta.Descontar_Tempos)

            ' The row's Tag keeps the source DTO, so later code can get the record back from a row
            ' even after sorting changes row order.
            Me.DGFaltas.LastRow.Tag = Falta
        Next

        ' ORDENA PELA PRIMEIRA COLUNA
        Me.DGFaltas.Sort(Me.DGFaltas.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        '   OPÇÕES DE APRESENTAÇÃO
        Me.DGFaltas.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Wrapping plus row auto-resize lets long absence names show on several lines instead of
        ' being cut off.
        Me.DGFaltas.AutoResizeRows()
    End Sub

    ''' <summary>
    ''' Unlike the categories and absences combos, this list gets no blank first row.
    ''' </summary>
    Private Sub CarregaComboVinculos()
        Dim tbVinculos As New DataTable
        tbVinculos.Columns.Add("ID", GetType(Integer))
        tbVinculos.Columns.Add("Descricao", GetType(String))
        tbVinculos.AcceptChanges()

        For Each Vinculo As DTOVinculo In ServicoComboBox.DaListaVinculos(Me.Docente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola)
            tbVinculos.Rows.Add(Vinculo.PK_Vinculo, Vinculo.Vinculo)
        Next
        tbVinculos.AcceptChanges()

        Me.cmbVinculo.DataSource = tbVinculos.DefaultView
        Me.cmbVinculo.DisplayMember = "Descricao"
        Me.cmbVinculo.ValueMember = "ID"
        Me.cmbVinculo.SelectedItem = CInt(-1)
    End Sub

    ''' <summary>
    ''' Regular group IDs go in unchanged; for staff marked Docente, music and dance groups are
    ''' appended with negative, offset IDs.
    ''' </summary>
    Private Sub CarregaComboGrupos()

        Dim tbGrupos As New DataTable
        tbGrupos.Columns.Add("ID", GetType(Integer))
        tbGrupos.Columns.Add("Descricao", GetType(String))
        tbGrupos.AcceptChanges()

        Dim GP_Docencia As DTOGrupoDocencia
        For Each GP_Docencia In ServicoComboBox.DaListaCodigosGrupo()
            tbGrupos.Rows.Add(GP_Docencia.PK_CodigoGrupo, "(" & GP_Docencia.CodGrupo & ") " & GP_Docencia.DescricaoGrupo)
        Next
        tbGrupos.AcceptChanges()


        If Me.Docente Then
            For Each GP_Docencia In ServicoComboBox.DaListaCodigosGrupoMusica(True)
                ' Music groups get ID -(1000 + PK), e.g. PK 5 becomes -1005, which keeps them
                ' apart from the positive IDs of regular groups.
                tbGrupos.Rows.Add(-1 * (1000 + GP_Docencia.PK_CodigoGrupo), "(" & GP_Docencia.CodGrupo & ") " & GP_Docencia.DescricaoGrupo)
            Next
            tbGrupos.AcceptChanges()

            For Each GP_Docencia In ServicoComboBox.DaListaCodigosGrupoDanca(True)
                ' Dance groups get ID -(2000 + PK), e.g. PK 5 becomes -2005, so the offset
                ' separates them from music groups.
                tbGrupos.Rows.Add(-1 * (2000 + GP_Docencia.PK_CodigoGrupo), "(" & GP_Docencia.CodGrupo & ") " & GP_Docencia.DescricaoGrupo)
            Next
            tbGrupos.AcceptChanges()
        End If

        Me.cmbGrupo.DataSource = tbGrupos.DefaultView
        Me.cmbGrupo.DisplayMember = "Descricao"
        Me.cmbGrupo.ValueMember = "ID"
        Me.cmbGrupo.SelectedItem = CInt(-1)

    End Sub

    Private Sub CarregaComboFaltas()

        Dim tb_Faltas As New DataTable
        tb_Faltas.Columns.Add("ID", GetType(Integer))
        tb_Faltas.Columns.Add("Descricao", GetType(String))
        tb_Faltas.AcceptChanges()

        'Preenche Combo com linha vazia inicial
        tb_Faltas.Rows.Add(0, " ")
        tb_Faltas.AcceptChanges()

        ' Absences whose Letra equals one of these codes are left out of the combo.
        Dim ListaLetrasIgnorar As New List(Of String)
        ListaLetrasIgnorar.Add("F001")
        ListaLetrasIgnorar.Add("F00")

        For Each falta As DTOFaltas In ServicoComboBox.DaListaFaltas(UserHelper.EscolaMultiMoeda)
            Dim s_Letra As String = ""
            If Not ListaLetrasIgnorar.Contains(falta.Letra) Then

                ' The padding shrinks as the code grows: two letters get four spaces, three get
                ' two and four get one, so the » separators line up. A code of any other length
                ' gets an empty description.
                Select Case Len(falta.Letra)
                    Case 2
                        s_Letra = falta.Letra & "    »  " & falta.Descricao
                    Case 3
                        s_Letra = falta.Letra & "  »  " & falta.Descricao
                    Case 4
                        s_Letra = falta.Letra & " »  " & falta.Descricao
                End Select

                tb_Faltas.Rows.Add(falta.PK_Falta, s_Letra)
                tb_Faltas.AcceptChanges()
            End If
        Next

        Me.cmbTipoFalta.DataSource = tb_Faltas.DefaultView
        Me.cmbTipoFalta.DisplayMember = "Descricao"
        Me.cmbTipoFalta.ValueMember = "ID"
        ' Starts on the blank row (ID 0), so no absence type is chosen at first.
        Me.cmbTipoFalta.SelectedValue = CInt(0)
    End Sub

    Private Sub CarregaComboAvaliacao(ByVal Ano As Integer)
        ' The old binding and items are cleared first, so the combo can be rebuilt when the year
        ' changes.
        Me.cmbAvaliacao.DataSource = Nothing
        Me.cmbAvaliacao.Items.Clear()

        Dim tb_Classif As New DataTable
        tb_Classif.Columns.Add("ID", GetType(Integer))
        tb_Classif.Columns.Add("Descricao", GetType(String))
        tb_Classif.AcceptChanges()

        ' The "--" row with ID 0 lets the user leave the score unset.
        tb_Classif.Rows.Add(0, "--")
        ' The service takes staff type as 1 or 0, not as a Boolean.
        Dim IsDocente As Integer
        If Me.Docente Then
            IsDocente = 1
        Else
            IsDocente = 0
        End If

        ' Scores are looked up for the given year and staff type, so each year can have its own
        ' scale.
        For Each Score As DTOClassifAvaliacaoDesempenho In ServicoComboBox.DaListaNotasAvaliacaoDesempenho(Ano, IsDocente)
            tb_Classif.Rows.Add(Score.PK_TabelaAvaliacaoDesempenho, Score.Nota_Avaliacao)
        Next
        tb_Classif.AcceptChanges()

        Me.cmbAvaliacao.DataSource = tb_Classif.DefaultView
        Me.cmbAvaliacao.DisplayMember = "Descricao"
        Me.cmbAvaliacao.ValueMember = "ID"
        Me.cmbAvaliacao.SelectedItem = CInt(-1)
    End Sub

#End Region

End Class
