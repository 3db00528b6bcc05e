' Fills a staff member's service-time tab. PopulateForm stores the employee context and IGEFE
' validation data, sets positive-integer validators, builds the Yes/No combo lists, then copies
' the recovery record into the text boxes and combos. Access rules and the IGEFE lock are applied
' after that. RefrescaSubValores redraws the bond grid, the absence grid and the holiday labels
' from the DTOPessoalTempoServico kept in the Tag of one DGTempoServico row. _Inicio is True only
' while validators and combo sources are being set.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms

Partial Public Class TabTempoServico
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Fixed group label that this control reports through IConfigureAccess.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Registo Biográfico"
        End Get
    End Property

#Region "Popular Form"

    Public Event ColocaBotaoGravarVermelho As ColocaBotaoGravarVermelhoEventHandler
    ''' <summary>
    ''' Builds three separate tables, each with the rows ID 1 "Sim" and ID 0 "Não". With one table
    ''' per combo, the three selections stay independent of each other.
    ''' </summary>
    Private Sub CarregaComboBoxes()
        Dim DtCmbTS_Beneficia As New System.Data.DataTable
        DtCmbTS_Beneficia.Columns.Add("ID", GetType(Integer))
        DtCmbTS_Beneficia.Columns.Add("Descricao", GetType(String))
        DtCmbTS_Beneficia.AcceptChanges()

        DtCmbTS_Beneficia.Rows.Add(1, "Sim")
        DtCmbTS_Beneficia.Rows.Add(0, "Não")

        ' Marks the two added rows as Unchanged, so the table holds no pending edits.
        DtCmbTS_Beneficia.AcceptChanges()

        ' Binding the DefaultView with ValueMember "ID" lets PopulateForm choose an entry by
        ' setting SelectedValue to 1 or 0.
        Me.CmbTS_Beneficia.DataSource = DtCmbTS_Beneficia.DefaultView
        Me.CmbTS_Beneficia.DisplayMember = "Descricao"
        Me.CmbTS_Beneficia.ValueMember = "ID"
        Me.CmbTS_Beneficia.SelectedItem = -1

        Dim DtCmbTS_Formacao As New System.Data.DataTable
        DtCmbTS_Formacao.Columns.Add("ID", GetType(Integer))
        DtCmbTS_Formacao.Columns.Add("Descricao", GetType(String))
        DtCmbTS_Formacao.AcceptChanges()

        DtCmbTS_Formacao.Rows.Add(1, "Sim")
        DtCmbTS_Formacao.Rows.Add(0, "Não")

        DtCmbTS_Formacao.AcceptChanges()

        Me.CmbTS_Formacao.DataSource = DtCmbTS_Formacao.DefaultView
        Me.CmbTS_Formacao.DisplayMember = "Descricao"
        Me.CmbTS_Formacao.ValueMember = "ID"
        Me.CmbTS_Formacao.SelectedItem = -1

        Dim DtCmbTS_Modulo As New System.Data.DataTable
        DtCmbTS_Modulo.Columns.Add("ID", GetType(Integer))
        DtCmbTS_Modulo.Columns.Add("Descricao", GetType(String))
        DtCmbTS_Modulo.AcceptChanges()

        DtCmbTS_Modulo.Rows.Add(1, "Sim")
        DtCmbTS_Modulo.Rows.Add(0, "Não")

        DtCmbTS_Modulo.AcceptChanges()

        Me.CmbTS_Modulo.DataSource = DtCmbTS_Modulo.DefaultView
        Me.CmbTS_Modulo.DisplayMember = "Descricao"
        Me.CmbTS_Modulo.ValueMember = "ID"
        Me.CmbTS_Modulo.SelectedItem = -1
    End Sub

    ''' <summary>
    ''' Call order matters here: the context fields are stored before FillDGTempoServico runs, and
    ''' every field value is written before DefineAcesso and CheckBloqueioIGEFE.
    ''' </summary>
    Public Sub PopulateForm(IDFuncionario As Integer, Docente As Boolean, TempoServicoRecuperacao As DTOPessoalTempoServRecuperacao, FKVinculo As Integer, Escaloes As List(Of DTOEscaloesPessoal), FKCategoriaProf As Integer, DtoValidadaoDocentesIGEFE As InovarServices.Pessoal.DTOIGEFEValidacaoPessoal)
        _Docente = Docente
        ' _Inicio is cleared again right after CarregaComboBoxes, before any field value is
        ' written.
        _Inicio = True
        _dtoIGEFE = Nothing
        _DtoValidadaoDocentesIGEFE = DtoValidadaoDocentesIGEFE
        btPortalIGEFE.Visible = False

        ' _dtoIGEFE is set and the portal button shown only when the validation DTO has at least
        ' one docente, and then only the first one is used. In every other case _dtoIGEFE stays
        ' Nothing and the button stays hidden.
        If _DtoValidadaoDocentesIGEFE IsNot Nothing Then
            If _DtoValidadaoDocentesIGEFE._Docentes IsNot Nothing Then
                If _DtoValidadaoDocentesIGEFE._Docentes.Count > 0 Then
                    _dtoIGEFE = _DtoValidadaoDocentesIGEFE._Docentes(0)
                    btPortalIGEFE.Visible = True
                End If
            End If
        End If

        Me.txtP1.Validator = Utils.PositiveInteger
        Me.txtP2.Validator = Utils.PositiveInteger
        Me.txtTrans.Validator = Utils.PositiveInteger
        Me.txtArt74.Validator = Utils.PositiveInteger

        Me.txtTS_Calculo1.Validator = Utils.PositiveInteger
        Me.txtTS_Calculo2.Validator = Utils.PositiveInteger
        Me.txtTS_DiasRemanescentes.Validator = Utils.PositiveInteger
        Me.txtTS_ListaProgressao.Validator = Utils.PositiveInteger
        Me.txtTS_Descongel.Validator = Utils.PositiveInteger

        Me.txtTSProg1TDias.Validator = Utils.PositiveInteger
        Me.txtTSProg2TDias.Validator = Utils.PositiveInteger
        Me.txtTSProg3TDias.Validator = Utils.PositiveInteger
        Me.txtTSProg4TDias.Validator = Utils.PositiveInteger

        CarregaComboBoxes()

        _Inicio = False


        ' The time column of the absence grid is headed "T" for teachers and "H" for everyone
        ' else.
        If Docente Then
            Me.dgtTemposFalta.HeaderText = "T"
        Else
            Me.dgtTemposFalta.HeaderText = "H"
        End If

        Me.PK_Pessoal = IDFuncionario
        _FKVinculo = FKVinculo
        _FKCategoriaProfRB = FKCategoriaProf

        _TempoServicoRecuperacao = TempoServicoRecuperacao

        FillDGTempoServico(IDFuncionario)

        Me.txtTS_Calculo1.Text = _TempoServicoRecuperacao._CalculoCongelamento1P
        Me.txtTS_Calculo2.Text = _TempoServicoRecuperacao._CalculoCongelamento2P

        Me.txtP1.Text = _TempoServicoRecuperacao._NumDias1P
        Me.txtP2.Text = _TempoServicoRecuperacao._NumDias2P

        Me.txtTrans.Text = _TempoServicoRecuperacao._NumDiasTrans
        Me.txtArt74.Text = _TempoServicoRecuperacao._NumDiasArt74

        ' Each boolean in the record is turned into 1 or 0 to match the combo's ID values.
        Me.CmbTS_Beneficia.SelectedValue = If(_TempoServicoRecuperacao._BeneficiaDL74, 1, 0)

        ' The Beneficia combo is enabled only from the person's escalões. Its value still comes
        ' from the record. If Escaloes is Nothing, or nothing below matches, the combo stays
        ' disabled.
        Dim Beneficia As Boolean = False
        Dim EscaloesPessoa As New List(Of String)()
        If Escaloes IsNot Nothing Then
            For Each espessoa As DTOEscaloesPessoal In Escaloes
                ' An escalão counts only when its DataAlteracao, trimmed, has at least 8
                ' characters and is not the empty mask "__-__-____".
                If Trim(espessoa.DataAlteracao).Length >= 8 Then
                    ' This reads as (DataAlteracao = mask) = False, so it is true for any date
                    ' that is not the mask.
                    If espessoa.DataAlteracao = "__-__-____" = False Then
                        EscaloesPessoa.Add(espessoa.Escalao)
                    End If
                End If
            Next
            ' Escalão "10" takes priority. For example, {"7","10"} gives disabled, while {"8"} or
            ' {"9","5"} gives enabled.
            If EscaloesPessoa.Contains("10") Then
                'finalista
                Beneficia = False
            ElseIf EscaloesPessoa.Contains("9") OrElse EscaloesPessoa.Contains("8") OrElse EscaloesPessoa.Contains("7") Then
                Beneficia = True
            End If
        End If
        Me.CmbTS_Beneficia.Enabled = Beneficia

        Me.CmbTS_Formacao.SelectedValue = If(_TempoServicoRecuperacao._FormacaoB18002577F, 1, 0)
        Me.CmbTS_Modulo.SelectedValue = If(_TempoServicoRecuperacao._CumpreModuloArt37ECD, 1, 0)

        Me.txtTS_DiasRemanescentes.Text = _TempoServicoRecuperacao._DiasRemanConcReposicao
        Me.txtTS_ListaProgressao.Text = _TempoServicoRecuperacao._DiasEmListaProg57Esc
        Me.txtTS_Descongel.Text = _TempoServicoRecuperacao._DiasNaoUtilDescong

        Me.txtDataB18002577F.Text = _TempoServicoRecuperacao._DataB18002577F

        Me.txtTSProg1TData.Text = _TempoServicoRecuperacao._TSProg1TData
        Me.txtTSProg1TIndice.Text = _TempoServicoRecuperacao._TSProg1TIndice
        Me.txtTSProg1TDias.Text = _TempoServicoRecuperacao._TSProg1TDias

        Me.txtTSProg2TData.Text = _TempoServicoRecuperacao._TSProg2TData
        Me.txtTSProg2TIndice.Text = _TempoServicoRecuperacao._TSProg2TIndice
        Me.txtTSProg2TDias.Text = _TempoServicoRecuperacao._TSProg2TDias

        Me.txtTSProg3TData.Text = _TempoServicoRecuperacao._TSProg3TData
        Me.txtTSProg3TIndice.Text = _TempoServicoRecuperacao._TSProg3TIndice
        Me.txtTSProg3TDias.Text = _TempoServicoRecuperacao._TSProg3TDias

        Me.txtTSProg4TData.Text = _TempoServicoRecuperacao._TSProg4TData
        Me.txtTSProg4TIndice.Text = _TempoServicoRecuperacao._TSProg4TIndice
        Me.txtTSProg4TDias.Text = _TempoServicoRecuperacao._TSProg4TDias

        ' Access rules and the IGEFE check run only after every field and the Beneficia enabled
        ' state have been set.
        DefineAcesso()

        CheckBloqueioIGEFE()


    End Sub

#End Region

    ''' <summary>
    ''' Index is a row index in DGTempoServico, and that row's Tag must hold a
    ''' DTOPessoalTempoServico. The wait cursor is shown while the grids are rebuilt.
    ''' </summary>
    Private Sub RefrescaSubValores(Index As Integer)

        Me.Cursor = Cursors.WaitCursor

        Dim RowValores As DTOPessoalTempoServico

        RowValores = DGTempoServico.Rows(Index).Tag

        ' Both detail grids are emptied, so DGVinculos always ends up with exactly one row for the
        ' chosen period.
        UiExtensions.Clear(Me.DGVinculos)
        UiExtensions.Clear(Me.DGFaltas)

        ' Non-teachers get "n/a". For teachers, a negative FK_Grupo means the first
        ' space-separated word of Nome_Grupo is used, so "910 Educação Especial" gives "910".
        ' Otherwise Codigo_Grupo is used.
        Dim Grupo As String = "n/a"
        If _Docente Then
            If RowValores.FK_Grupo < 0 Then
                Dim TmpSplit() As String = Split(RowValores.Nome_Grupo, " ")
                If TmpSplit.Length >= 1 Then
                    Grupo = TmpSplit(0)
                End If
            Else
                Grupo = RowValores.Codigo_Grupo
            End If
        End If

        ' The schedule column shows the sum of the three schedule components FF111, FF123 and
        ' FF242.
        Me.DGVinculos.Rows.Add(RowValores.Escola, _
                               RowValores.Abreviatura_Vinculo, _
                               Grupo, _
                               RowValores.Data_DR, _
                               RowValores.Horario_FF111 + RowValores.Horario_FF123 + RowValores.Horario_FF242, _
                               RowValores.Horario_Completo, _
                               RowValores.Descricao_Avaliacao)

        For Each FaltasRows As DTOPessoalTempoServFaltas In RowValores.Lista_Faltas
            ' Each absence gets one row, with the fourth column left blank. Its DTO is stored in
            ' the row Tag so later code can get back the source record.
            Me.DGFaltas.Rows.Add(FaltasRows.Nome_Falta, _
                                 FaltasRows.Dias_Falta, _
                                 FaltasRows.Tempos_Falta, _
                                    "", FaltasRows.Descontar_Dias)
            UiExtensions.LastRow(Me.DGFaltas).Tag = FaltasRows
        Next
        ' The holiday labels show the four totals carried on the chosen service-time record.
        Me.lblFeriasConcedidas.Text = RowValores.Ferias_Concedidas
        Me.lblFeriasAcumuladas.Text = RowValores.Ferias_Acumuladas
        Me.lblFeriasGozadas.Text = RowValores.Ferias_Gozadas
        Me.lblFeriasFaltas.Text = RowValores.Ferias_Faltas

        Me.Cursor = Cursors.Default

    End Sub


End Class
