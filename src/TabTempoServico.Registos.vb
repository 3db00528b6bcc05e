' Shows an employee's service-time records in a grid, sums them into year/day boxes, and handles
' adding, editing, deleting and returning the records. FillDGTempoServico loads the list from
' ServicoPessoal and builds one row per record, storing the record in the row's Tag. It sets the
' column layout according to _Docente, then calls DaTotaisTempoServico and selects the first row.
' RefreshTempoServico receives a record after editing and either reloads everything, rewrites the
' current row or appends a row, then recomputes the totals and the progression freeze values.
' Totals, the freeze calculation and SaveTempoServico all read the records back from the row Tags,
' so every row must carry one.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions
Imports InovarDal.DbDataAccessEnums

Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarMais.Core.Extensions.Strings

Partial Public Class TabTempoServico
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    ''' <summary>
    ''' Rebuilds the whole grid for one employee, so it is also the reload path used by
    ''' RefreshTempoServico after a recalculation.
    ''' </summary>
    Private Sub FillDGTempoServico(ByVal IDFuncionario As Integer)
        Dim ListaPessoalTempoServico As List(Of DTOPessoalTempoServico) = ServicoPessoal.DaListaPessoalTempoServico(IDFuncionario, UserHelper.EscolaEscolaContinente)

        ' Clear empties the list object the field held before, not just the reference, before the
        ' field is pointed at the fresh list.
        LinhasTempoServico.Clear()
        LinhasTempoServico = ListaPessoalTempoServico

        ' The link and absence grids and the holiday labels belong to the selected row, so they
        ' are blanked here and only refilled by RefrescaSubValores when a row is selected at the
        ' end.
        DGTempoServico.Clear()
        DGVinculos.Clear()
        DGFaltas.Clear()


        lblFeriasAcumuladas.Text = ""
        lblFeriasConcedidas.Text = ""
        lblFeriasFaltas.Text = ""
        lblFeriasGozadas.Text = ""

        For Each CrTempoServico As DTOPessoalTempoServico In ListaPessoalTempoServico

            ' For example, ConcursoAntes 120 plus ConcursoDepois 245 gives a total of 365.
            Dim ConcursoTotal As Integer = (CrTempoServico.ConcursoAntes + CrTempoServico.ConcursoDepois)
            ' "--" is shown when the record has no end date, i.e. the period is still open.
            Dim DataFim As String = "--"

            If CrTempoServico.DataFim <> "" Then
                DataFim = CrTempoServico.DataFim
                ' Aqui, se quisesse, pode verificar se a data fim é inferior à data inicio e representar de qualquer modo. 
                ' O sistema alerta que está errada
            End If

            ' Non-teacher defaults: Total and Antes show "n/a" and Depois shows 0. The only
            ' exception is a record flagged _DocenteAEC, where both counts are merged into Depois
            ' (Antes 100, Depois 50 gives 150).
            Dim TotalSTR As String = "n/a"
            Dim AntesSTR As String = "n/a"
            Dim DepoisSTR As Integer = 0

            If _Docente Then
                ' The integer sum is implicitly converted to text to fit the string variable.
                TotalSTR = ConcursoTotal
                AntesSTR = CrTempoServico.ConcursoAntes
                DepoisSTR = CrTempoServico.ConcursoDepois
            Else
                If CrTempoServico._DocenteAEC Then
                    DepoisSTR = (CrTempoServico.ConcursoDepois + CrTempoServico.ConcursoAntes)
                End If
            End If

            ' The values are positional, so their order must match the grid's column order. The
            ' last one fills the txtPK_PessoalTempoServico column that ApagaTempoServico reads.
            DGTempoServico.Rows.Add(CrTempoServico.AnoDescricao, CrTempoServico.DataInicio, DataFim, CrTempoServico.Tempo_Decorrido, CrTempoServico.Tempo_Descontar, CrTempoServico.Antiguidade, CrTempoServico.Aposentacao, CrTempoServico.Progressao,
                                    TotalSTR,
                                    AntesSTR,
                                    DepoisSTR,
                                    CrTempoServico.PK_PessoalTempoServico)
            ' The record kept in Tag is what DaTotaisTempoServico,
            ' CheckRecalculaCongelamentoProgressao and SaveTempoServico read, not the cell values.
            DGTempoServico.LastRow.Tag = CrTempoServico
        Next

        ' Wrapping plus AutoResizeRows lets long year descriptions and dates grow the row height
        ' instead of being cut off.
        DGTempoServico.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
        DGTempoServico.AutoResizeRows()

        ' -- VER SE SOU DOCENTE OU NÃO... SE NÃO SOU, escondo algumas colunas e ajeito outras
        If _Docente Then
            ' Teacher layout narrows the columns so the progression, total and before/after
            ' columns fit, and moves the total boxes to sit under their columns.
            lblConcurso.Visible = True
            DGTempoServico.Columns(dgtAnoLectivoTempoServico.Name).HeaderText = "A.Lect."
            DGTempoServico.Columns(dgtDepoisProfissionalizacao.Name).HeaderText = "D. Prof."

            DGTempoServico.Columns(dgtAnoLectivoTempoServico.Name).Width = 57
            DGTempoServico.Columns(dgtDataInicio.Name).Width = 65
            DGTempoServico.Columns(dgtDataTermo.Name).Width = 65
            DGTempoServico.Columns(dgtDecorrido.Name).Width = 37
            DGTempoServico.Columns(dgtDescontar.Name).Width = 42
            DGTempoServico.Columns(dgtAntiguidade.Name).Width = 61
            DGTempoServico.Columns(dgtAposentacao.Name).Width = 61
            DGTempoServico.Columns(dgtDepoisProfissionalizacao.Name).Width = 56

            DGTempoServico.Columns(dgtProgressao.Name).Visible = True
            DGTempoServico.Columns(dgtTotal.Name).Visible = True
            DGTempoServico.Columns(dgtAntesProfissionalizacao.Name).Visible = True
            DGTempoServico.Columns(dgtDepoisProfissionalizacao.Name).Visible = True

            TxtTempoTotalAntiguidade.Width = 62
            TxtTempoTotalAntiguidade.Left = 272

            TxtTempoTotalAposentacao.Width = 63
            TxtTempoTotalAposentacao.Left = 332


            TxtTempoTotalProgressao.Visible = True
            txtTotalConcurso.Visible = True
            TxtTempoTotalAntesProfissionalizacao.Visible = True
            TxtTempoTotalDepoisProfissionalizacao.Visible = True

            TxtTempoTotalDepoisProfissionalizacao.Width = 60
            TxtTempoTotalDepoisProfissionalizacao.Left = 569

            ' Column 2 of DGVinculos is shown only for teachers; column 0 takes the freed width
            ' otherwise (303 versus 351).
            DGVinculos.Columns(0).Width = 303
            DGVinculos.Columns(2).Visible = True

        Else

            lblConcurso.Visible = False
            ' For non-teachers the Depois column is relabelled "Concurso" because it holds the
            ' merged AEC value built above.
            DGTempoServico.Columns(dgtAnoLectivoTempoServico.Name).HeaderText = "A.Civíl"
            DGTempoServico.Columns(dgtDepoisProfissionalizacao.Name).HeaderText = "Concurso"

            DGTempoServico.Columns(dgtAnoLectivoTempoServico.Name).Width = 90

            DGTempoServico.Columns(dgtDataInicio.Name).Width = 98
            DGTempoServico.Columns(dgtDataTermo.Name).Width = 98
            DGTempoServico.Columns(dgtDecorrido.Name).Width = 70
            DGTempoServico.Columns(dgtDescontar.Name).Width = 75
            DGTempoServico.Columns(dgtAntiguidade.Name).Width = 61
            DGTempoServico.Columns(dgtAposentacao.Name).Width = 61
            DGTempoServico.Columns(dgtDepoisProfissionalizacao.Name).Width = 61


            ' dgtDepoisProfissionalizacao is deliberately left visible here since it is the
            ' "Concurso" column for non-teachers.
            DGTempoServico.Columns(dgtProgressao.Name).Visible = False
            DGTempoServico.Columns(dgtTotal.Name).Visible = False
            DGTempoServico.Columns(dgtAntesProfissionalizacao.Name).Visible = False

            TxtTempoTotalAntiguidade.Width = 61
            TxtTempoTotalAntiguidade.Left = 437

            TxtTempoTotalAposentacao.Width = 65
            TxtTempoTotalAposentacao.Left = 498


            TxtTempoTotalProgressao.Visible = False
            txtTotalConcurso.Visible = False
            TxtTempoTotalAntesProfissionalizacao.Visible = False

            TxtTempoTotalDepoisProfissionalizacao.Width = 61
            TxtTempoTotalDepoisProfissionalizacao.Left = 560

            DGVinculos.Columns(0).Width = 351
            DGVinculos.Columns(2).Visible = False

        End If

        ' Totals are computed after the rows exist, because they are summed from the row Tags.
        DaTotaisTempoServico()

        ' The first row is made current and selected so the dependent grids and labels show its
        ' data straight away.
        If DGTempoServico.Rows.Count <> 0 Then
            DGTempoServico.CurrentCell = DGTempoServico.Rows.Item(0).Cells(1)
            DGTempoServico.CurrentRow.Selected = True
            RefrescaSubValores(0)
        End If
    End Sub

    ''' <summary>
    ''' Sums Antiguidade, Aposentacao, Progressao and the concurso counts over all rows. Each total
    ''' is shown as whole 365-day years plus remaining days.
    ''' </summary>
    Private Sub DaTotaisTempoServico()
        ' Dát0otais do Grid
        If DGTempoServico.Rows.Count = 0 Then
            ' With no rows every box is set directly; the concurso boxes get "n/a" for
            ' non-teachers, mirroring the filled case.
            TxtTempoTotalAntiguidade.Text = "0"
            TxtTempoTotalAposentacao.Text = "0"
            TxtTempoTotalProgressao.Text = "0"

            If _Docente Then
                txtTotalConcurso.Text = "0"
                TxtTempoTotalAntesProfissionalizacao.Text = "0"
                TxtTempoTotalDepoisProfissionalizacao.Text = "0"
            Else
                txtTotalConcurso.Text = "n/a"
                TxtTempoTotalAntesProfissionalizacao.Text = "n/a"
                TxtTempoTotalDepoisProfissionalizacao.Text = "0"
            End If
            Exit Sub
        End If
        Dim TempAntiguidade As Integer = 0
        Dim TempAposentacao As Integer = 0
        Dim TempProgressao As Integer = 0
        ' ConcursoAntes is summed for every row regardless of role, while ConcursoDepois follows
        ' the same role and AEC rule as the Depois column.
        Dim TempConcursoAntes As Integer = 0
        Dim TempConcursoDepois As Integer = 0

        Dim ConcursoTotal As Integer = 0
        ' Reading the Tag records means edits stored by RefreshTempoServico and rows removed by
        ' ApagaTempoServico are reflected here.
        For Each CrTempoServico As DTOPessoalTempoServico In DGTempoServico.Rows.Cast(Of DataGridViewRow)().Select(Function(R) CType(R.Tag, DTOPessoalTempoServico))
            TempAntiguidade += CrTempoServico.Antiguidade
            TempAposentacao += CrTempoServico.Aposentacao
            TempProgressao += CrTempoServico.Progressao
            TempConcursoAntes += CrTempoServico.ConcursoAntes

            If _Docente Then
                TempConcursoDepois += CrTempoServico.ConcursoDepois
            Else

                If CrTempoServico._DocenteAEC Then

                    ' A non-teacher AEC row adds both counts to Depois, matching the per-row value
                    ' shown in that column.
                    TempConcursoDepois += (CrTempoServico.ConcursoDepois + CrTempoServico.ConcursoAntes)
                End If
            End If
        Next

        ' The combined total is only displayed when _Docente is set.
        ConcursoTotal = TempConcursoAntes + TempConcursoDepois

        Dim TempAntiguidadeAnos As String = ""
        Dim TempAposentacaoAnos As String = ""
        Dim TempProgressaoAnos As String = ""
        Dim TempConcursoAntesAnos As String = ""
        Dim TempConcursoDepoisAnos As String = ""

        Dim ConcursoTotalStr As String = ""
        Dim ResiduoAnos As Integer

        Dim Numero As Integer

        ' ANOS/DIAS ANTIGUIDADE
        Numero = TempAntiguidade
        ' Example: 800 days gives Floor(800 / 365) = 2 years and 800 Mod 365 = 70 days, shown as
        ' "2 A / 70 D". The Double from Math.Floor is implicitly converted to Integer.
        Dim AntiguidadeA As Integer = Math.Floor(Arredonda(Numero, 0) / 365)
        ResiduoAnos = (Arredonda(Numero, 0) Mod 365)

        TempAntiguidadeAnos = AntiguidadeA & " A / " & ResiduoAnos & " D"

        ' ANOS/DIAS APOSENTACAO
        Numero = TempAposentacao
        Dim AposentacaoA As Integer = Math.Floor(Arredonda(Numero, 0) / 365)
        ResiduoAnos = (Arredonda(Numero, 0) Mod 365)

        TempAposentacaoAnos = AposentacaoA & " A / " & ResiduoAnos & " D"

        ' ANOS/DIAS PROGRESSAO
        Numero = TempProgressao
        Dim ProgressaoA As Integer = Math.Floor(Arredonda(Numero, 0) / 365)
        ResiduoAnos = (Arredonda(Numero, 0) Mod 365)

        TempProgressaoAnos = ProgressaoA & " A / " & ResiduoAnos & " D"

        ' ANOS/DIAS CONCURSO TOTAL
        Numero = ConcursoTotal
        Dim ConcursoTotalA As Integer = Math.Floor(Arredonda(Numero, 0) / 365)
        ResiduoAnos = (Arredonda(Numero, 0) Mod 365)

        ConcursoTotalStr = ConcursoTotalA & " A / " & ResiduoAnos & " D"

        ' ANOS/DIAS CONCURSO ANTES
        Numero = TempConcursoAntes
        Dim ConcursoAntesA As Integer = Math.Floor(Arredonda(Numero, 0) / 365)
        ResiduoAnos = (Arredonda(Numero, 0) Mod 365)

        TempConcursoAntesAnos = ConcursoAntesA & " A / " & ResiduoAnos & " D"

        ' ANOS/DIAS CONCURSO DEPOIS
        Numero = TempConcursoDepois
        Dim ConcursoDepoisA As Integer = Math.Floor(Arredonda(Numero, 0) / 365)
        ResiduoAnos = (Arredonda(Numero, 0) Mod 365)

        TempConcursoDepoisAnos = ConcursoDepoisA & " A / " & ResiduoAnos & " D"


        TxtTempoTotalAntiguidade.Text = TempAntiguidadeAnos
        TxtTempoTotalAposentacao.Text = TempAposentacaoAnos
        TxtTempoTotalProgressao.Text = TempProgressaoAnos

        If _Docente Then
            txtTotalConcurso.Text = ConcursoTotalStr
            TxtTempoTotalAntesProfissionalizacao.Text = TempConcursoAntesAnos
        Else
            ' Non-teachers see "n/a" in these boxes even though their sums were computed above.
            txtTotalConcurso.Text = "n/a"
            TxtTempoTotalAntesProfissionalizacao.Text = "n/a"
        End If

        ' Depois is always written because for non-teachers it is the "Concurso" total.
        TxtTempoTotalDepoisProfissionalizacao.Text = TempConcursoDepoisAnos
    End Sub

    ''' <summary>
    ''' Deleting needs a current row and a Yes answer; ApagaTempoServico runs only through the box's
    ''' BotaoSimClicked event.
    ''' </summary>
    Private Sub CmdRemoverTempoServico_Click(sender As Object, e As EventArgs) Handles CmdRemoverTempoServico.Click
        If DGTempoServico.CurrentRow Is Nothing Then
            MostraMessageBox("Apagar Tempo Serviço", "Não indicou o registo que pretende eliminar.")
            Exit Sub
        End If

        Dim CxApagar As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Eliminar o Tempo",
            .ConteudoMensagem = "Eliminar o Tempo de Servico seleccionado?"
        }

        ' A new message box is created on each click, so the handler is attached once per dialog
        ' and does not pile up.
        AddHandler CxApagar.BotaoSimClicked, AddressOf ApagaTempoServico

        CxApagar.ShowDialog()
    End Sub

    Private Sub ApagaTempoServico()
        ' Only a row with a positive key is deleted through ServicoPessoal with the user's IP.
        ' Other rows are just dropped from the grid.
        If CInt(DGTempoServico.CurrentRow.Cells(txtPK_PessoalTempoServico.Name).Value) > 0 Then
            ServicoPessoal.ApagaPessoalTempoServico(CInt(DGTempoServico.CurrentRow.Cells(txtPK_PessoalTempoServico.Name).Value), UserHelper.LogUtilizadorIP)

        End If

        ' Removing the row also drops its Tag record, so SaveTempoServico will no longer return
        ' it.
        DGTempoServico.Rows.Remove(DGTempoServico.CurrentRow)
        DGTempoServico.Update()

        ' The deleted row's dependent data is cleared because no row's details are being shown
        ' now.
        DGVinculos.Clear()

        DGFaltas.Clear()

        lblFeriasAcumuladas.Text = ""
        lblFeriasConcedidas.Text = ""
        lblFeriasFaltas.Text = ""
        lblFeriasGozadas.Text = ""
        ' Totals are recomputed from the remaining rows.
        DaTotaisTempoServico()
    End Sub

    ''' <summary>
    ''' Teachers pick from ContextMenu1, shown 10 by 25 pixels inside the button; others go straight
    ''' to AbreJanelaNormal.
    ''' </summary>
    Private Sub CmdAdicionarTempoServico_Click(sender As Object, e As EventArgs) Handles CmdAdicionarTempoServico.Click
        If _Docente Then
            ContextMenu1.Show(CmdAdicionarTempoServico, New System.Drawing.Point(10, 25))
        Else
            AbreJanelaNormal()
        End If
    End Sub


    ''' <summary>
    ''' Called with an edited or new record. When CalculouTempoServico is set, the grid is reloaded
    ''' from the service and the method returns early. Otherwise a record that is not new overwrites
    ''' the current row, so the current row must still be the one that was edited; a new record is
    ''' appended.
    ''' </summary>
    Public Sub RefreshTempoServico(ByVal TempoServico As DTOPessoalTempoServico, ByVal NovoRegisto As Boolean, ByVal CalculouTempoServico As Boolean)
        Dim DataFim As String = "--"

        If CalculouTempoServico Then
            ' Como calculei, então fiz sempre limpar primeiro
            FillDGTempoServico(PK_Pessoal)

            ' After the reload the freeze values are recomputed with the record's year. This path
            ' does not raise ColocaBotaoGravarVermelho.
            CheckRecalculaCongelamentoProgressao(TempoServico.Ano)

            Exit Sub
        End If

        If TempoServico.DataFim <> "" Then
            DataFim = TempoServico.DataFim
        End If

        If Not NovoRegisto Then
            ' Já existia... Vou editá-lo

            DGTempoServico.CurrentRow.Cells(dgtAnoLectivoTempoServico.Name).Value = TempoServico.AnoDescricao
            DGTempoServico.CurrentRow.Cells(dgtDataInicio.Name).Value = TempoServico.DataInicio
            DGTempoServico.CurrentRow.Cells(dgtDataTermo.Name).Value = DataFim
            DGTempoServico.CurrentRow.Cells(dgtDecorrido.Name).Value = TempoServico.Tempo_Decorrido
            DGTempoServico.CurrentRow.Cells(dgtDescontar.Name).Value = TempoServico.Tempo_Descontar
            DGTempoServico.CurrentRow.Cells(dgtAntiguidade.Name).Value = TempoServico.Antiguidade
            DGTempoServico.CurrentRow.Cells(dgtAposentacao.Name).Value = TempoServico.Aposentacao
            DGTempoServico.CurrentRow.Cells(dgtProgressao.Name).Value = TempoServico.Progressao

            If _Docente Then
                ' Same teacher / non-teacher / AEC mapping as FillDGTempoServico, applied to
                ' existing cells.
                DGTempoServico.CurrentRow.Cells(dgtTotal.Name).Value = (TempoServico.ConcursoAntes + TempoServico.ConcursoDepois)
                DGTempoServico.CurrentRow.Cells(dgtAntesProfissionalizacao.Name).Value = TempoServico.ConcursoAntes
                DGTempoServico.CurrentRow.Cells(dgtDepoisProfissionalizacao.Name).Value = TempoServico.ConcursoDepois
            Else
                DGTempoServico.CurrentRow.Cells(dgtTotal.Name).Value = "n/a"
                DGTempoServico.CurrentRow.Cells(dgtAntesProfissionalizacao.Name).Value = "n/a"

                If TempoServico._DocenteAEC Then
                    DGTempoServico.CurrentRow.Cells(dgtDepoisProfissionalizacao.Name).Value = (TempoServico.ConcursoDepois + TempoServico.ConcursoAntes)
                Else
                    DGTempoServico.CurrentRow.Cells(dgtDepoisProfissionalizacao.Name).Value = 0
                End If

            End If

            DGTempoServico.CurrentRow.Cells(txtPK_PessoalTempoServico.Name).Value = TempoServico.PK_PessoalTempoServico

            ' The Tag is replaced so totals, the freeze calculation and saving use the edited
            ' record.
            DGTempoServico.CurrentRow.Tag = TempoServico

            ' Atualizar Anos/dias
            RefrescaSubValores(DGTempoServico.CurrentRow.Index)
        Else
            ' Same value mapping as the rows built in FillDGTempoServico.
            Dim TotalSTR As String = "n/a"
            Dim AntesSTR As String = "n/a"
            Dim DepoisSTR As Integer = 0

            If _Docente Then
                TotalSTR = (TempoServico.ConcursoAntes + TempoServico.ConcursoDepois)
                AntesSTR = TempoServico.ConcursoAntes
                DepoisSTR = TempoServico.ConcursoDepois
            Else
                If TempoServico._DocenteAEC Then
                    DepoisSTR = (TempoServico.ConcursoDepois + TempoServico.ConcursoAntes)
                End If
            End If

            DGTempoServico.Rows.Add(TempoServico.AnoDescricao, TempoServico.DataInicio, DataFim, TempoServico.Tempo_Decorrido, TempoServico.Tempo_Descontar, TempoServico.Antiguidade, TempoServico.Aposentacao, TempoServico.Progressao,
                                        TotalSTR,
                                        AntesSTR,
                                        DepoisSTR,
                                        TempoServico.PK_PessoalTempoServico)

            DGTempoServico.LastRow.Tag = TempoServico
        End If

        ' Totals first, then the freeze recalculation for the record's year, then the event that
        ' marks the form as having unsaved changes.
        DaTotaisTempoServico()
        CheckRecalculaCongelamentoProgressao(TempoServico.Ano)
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

#Region "Calculos progressão"

    ''' <summary>
    ''' Teachers only. The calculation runs when Ano is one of the listed years, or -9999. It then
    ''' recomputes progression and seniority time over every row in those years and writes the
    ''' results to txtTS_Calculo1 and txtTS_Calculo2.
    ''' </summary>
    Private Sub CheckRecalculaCongelamentoProgressao(Ano As Integer)
        If _Docente Then
            Dim lstCongelados As New List(Of Integer)
            Dim lstDescongelados As New List(Of Integer)
            Dim lstTodos As New List(Of Integer)

            lstCongelados.Add(2004)
            lstCongelados.Add(2005)
            lstCongelados.Add(2006)
            lstCongelados.Add(2007)

            lstDescongelados.Add(2010)
            lstDescongelados.Add(2011)
            lstDescongelados.Add(2012)
            lstDescongelados.Add(2013)
            lstDescongelados.Add(2014)
            lstDescongelados.Add(2015)
            lstDescongelados.Add(2016)
            lstDescongelados.Add(2017)


            ' lstTodos is the union of both lists and decides both whether to recalculate and
            ' which rows take part.
            lstTodos.AddRange(lstCongelados)
            lstTodos.AddRange(lstDescongelados)


            If Ano = -9999 OrElse lstTodos.Contains(Ano) Then
                ' Pode afetar o congelamento
                ' Vamos recalcular
                Dim ServicoTempoServico As New TempoServicoService()

                Dim TempoProgressao As Double = 0
                Dim TempoAntiguidade As Double = 0


                For Each CrTempoServico As DTOPessoalTempoServico In DGTempoServico.Rows.Cast(Of DataGridViewRow)().Select(Function(R) CType(R.Tag, DTOPessoalTempoServico))
                    ' A row counts only if its year is listed and both its start and end dates
                    ' parse as dates, so open-ended records are skipped.
                    If lstTodos.Contains(CrTempoServico.Ano) AndAlso IsDate(CrTempoServico.DataInicio) AndAlso IsDate(CrTempoServico.DataFim) Then
                        'vai fazer as contas da progressao e antiguidade
                        Dim SomaPEB As Double = CrTempoServico.Horario_FF111 + CrTempoServico.Horario_FF123 + CrTempoServico.Horario_FF242

                        ' Item1 is added to progression and Item3 to seniority; the detail records
                        ' in Item2 and Item4 are not used here.
                        Dim ResultadoCongelamento As Tuple(Of Double, DTOTempoServicoCongDetalhe, Double, DTOTempoServicoCongDetalhe) = ServicoTempoServico.GetValuesCongelamentoProgressao(CDateMinha(CrTempoServico.DataInicio), CDateMinha(CrTempoServico.DataFim), CrTempoServico.Ano, CrTempoServico.Progressao, CrTempoServico.Antiguidade, CrTempoServico.Horario_Completo, SomaPEB, lstCongelados, lstDescongelados, CrTempoServico.PK_PessoalTempoServico, CrTempoServico.AnoDescricao, CrTempoServico.Escola, CrTempoServico.Tempo_Decorrido, False)

                        TempoProgressao += ResultadoCongelamento.Item1
                        TempoAntiguidade += ResultadoCongelamento.Item3
                    End If
                Next

                ' Both sums are capped. For example, 900 becomes 854 while 2000 stays 2000.
                If TempoProgressao > 854 Then TempoProgressao = 854
                If TempoAntiguidade > 2557 Then TempoAntiguidade = 2557

                ' Agora, Guardar no texto no Form para depois o marcar como alterado e ser gravado na BD
                txtTS_Calculo1.Text = CInt(TempoProgressao)
                ' CInt rounds to the nearest whole number, with halves going to the even one, so
                ' 854.5 becomes 854.
                txtTS_Calculo2.Text = CInt(TempoAntiguidade)
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Returns the Tag records in grid order, including edits and excluding deleted rows; it does
    ''' not call the service itself.
    ''' </summary>
    Public Function SaveTempoServico() As List(Of DTOPessoalTempoServico)
        Dim listaTempoServico As New List(Of DTOPessoalTempoServico)

        For Each CrTempoServico As DTOPessoalTempoServico In DGTempoServico.Rows.Cast(Of DataGridViewRow)().Select(Function(R) CType(R.Tag, DTOPessoalTempoServico))
            listaTempoServico.Add(CrTempoServico)
        Next

        Return listaTempoServico
    End Function

End Class
