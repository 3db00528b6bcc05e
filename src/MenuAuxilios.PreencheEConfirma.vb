' Fills the year and month combos used to pick a payroll period, loads the school context, and
' wires the buttons of the maintenance fixes. The simple fixes go through ConfirmaAuxilio, which
' asks Yes/No and runs the action only on Yes. The other fixes open dialog windows, passing them
' lists or periods gathered here. PopulateForm sets Inicio while the combos are filled so the
' change handlers ignore that fill. Each combo's Tag holds the last value handled, and -1000 means
' none. The January 2013 recalculation runs as an async task, which shares _ErroBarraProgresso and
' the result list with its completion callback.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports ICSharpCode
Imports InovarMais.Core
Imports InovarMais
Imports InovarDal
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports i9.SingleSession

Partial Public Class MenuAuxilios
    Inherits InovarMais.Core.Web.UserControlBase


    ''' <summary>
    ''' Rebuilds the year combo from the years sUtilVenc offers for payroll for this school. Each
    ''' year is both the ID and the shown text, so 2014 becomes the row (2014, "2014").
    ''' </summary>
    Private Sub PreencheComboAnos()

        ' Detaches the previous data source before clearing, so the new table is bound on a fresh
        ' combo.
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim dtAnos As New DataTable

        dtAnos.Columns.Add("ID", GetType(Integer))
        dtAnos.Columns.Add("Valor", GetType(String))

        Dim lista As List(Of Integer) = sUtilVenc.DaListaAnosParaFazerVencimento(_IDEscola)

        For i As Integer = 0 To lista.Count - 1
            dtAnos.Rows.Add(lista.Item(i), lista.Item(i))
        Next

        dtAnos.AcceptChanges()

        'Preenche ComboBox
        Gui.FillCombo(cmbAno, dtAnos, "Valor", "ID")

        ' Nothing starts selected. The Tag sentinel -1000 matches no real year, so the first year
        ' chosen always triggers a month reload in cmbAno_SelectedValueChanged.
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000

    End Sub
    ''' <summary>
    ''' Loads the months the school can pay for the given year, keeping only keys 1 to 12.
    ''' </summary>
    Private Sub PreencheComboMeses(ByVal Ano As Integer)

        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dtMeses As New DataTable

        dtMeses.Columns.Add("ID", GetType(Integer))
        dtMeses.Columns.Add("Valor", GetType(String))

        Dim dictMeses As Dictionary(Of Integer, String) = sUtilVenc.DaListaMesesParaFazerVencimento(_IDEscola, Ano)

        For Each Mes As Integer In dictMeses.Keys
            ' Keys above 12 are the additional months. For example, 12 is kept and 13 is dropped
            ' here, while btAlterarAtividade519_Click keeps only those keys.
            If Not Mes > 12 Then dtMeses.Rows.Add(Mes, dictMeses(Mes))
        Next

        dtMeses.AcceptChanges()

        'Preenche ComboBox
        Gui.FillCombo(cmbMes, dtMeses, "Valor", "ID")

        ' Same reset and -1000 sentinel as the year combo, so a stale month from a previous year
        ' never looks selected.
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000

    End Sub

    ''' <summary>Loads the school's data the fixes use and the year and missing school-year combos.</summary>
    Public Sub PopulateForm()
        ' Inicio must be set before the combos are filled and cleared afterwards, or the
        ' SelectedValueChanged handlers would react to the fill itself.
        Inicio = True
        _IDEscola = UserHelper.IDDaEscola
        _NIFEscola = UserHelper.EscolaNIFEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _NomeEscola = UserHelper.EscolaNomeEscolaImpressao
        _PathRoot = Utils.GetPhysicalWebPath(Me)
        PreencheComboAnos()
        PreencheComboAnosLetivosFaltam()
        Inicio = False
    End Sub

    ''' <summary>The school years the program lacks (key: first civil year), for btCriarAnoLetivo.</summary>
    Private Sub PreencheComboAnosLetivosFaltam()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        ' Each pair becomes one row: the key, the first civil year of the missing school year, is
        ' the ID, and the value is the shown text.
        For Each a In sAuxilios.GetAnosLetivosEmFalta(_IDEscola)
            dt.Rows.Add(a.Key, a.Value)
        Next
        Gui.FillCombo(cmbAnoLetivoEmFalta, dt, "Valor", "ID")
        cmbAnoLetivoEmFalta.SelectedItem = Nothing
    End Sub

    ''' <summary>As AbreJanelaCodigosCGA25, for the chosen year and month.</summary>
    Private Sub AbreJanelaCodigosCGA00()
        ' If an earlier progress-bar run left error text, that text is shown and the window is not
        ' opened.
        If Trim(_ErroBarraProgresso) <> "" Then Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        Dim jan As New JColocarCodigoCGA00
        jan.PopulateForm(_AnoVenc, _MesVenc, _LVencCodigosCGA00)
        jan.ShowDialog()
    End Sub

    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        ' Ignores events raised during PopulateForm and events raised when the selection is
        ' cleared.
        If Inicio OrElse cmbAno.SelectedItem Is Nothing Then Exit Sub
        ' Months are reloaded only when the year differs from the one last handled. Reselecting
        ' the same year keeps the month list and the chosen month. CInt on Tag works because the
        ' Tag is seeded with -1000.
        If CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
            cmbAno.Tag = cmbAno.SelectedValue
            PreencheComboMeses(CInt(cmbAno.SelectedValue))
        End If
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If Inicio OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        ' Only records the month; nothing is reloaded.
        cmbMes.Tag = cmbMes.SelectedValue
    End Sub

    ''' <summary>Confirms, then runs a fix that needs no window and reports "Auxílio Concluido".</summary>
    Private Sub ConfirmaAuxilio(pergunta As String, auxilio As Action)
        Dim YesOrNoMsgBox As New MyYesOrNoMessageBox With {.TituloMensagem = "Auxílios", .ConteudoMensagem = pergunta}
        ' The action runs only when Yes is clicked; No simply closes the box. The wait cursor
        ' covers the fix, and the completion message follows once the action returns.
        AddHandler YesOrNoMsgBox.BotaoSimClicked, Sub()
                                                      Me.Cursor = Cursors.WaitCursor
                                                      auxilio()
                                                      Me.Cursor = Cursors.Default
                                                      Utils.MostraMessageBox("Auxilios", "Auxílio Concluido")
                                                  End Sub
        YesOrNoMsgBox.ShowDialog()
    End Sub

    Private Sub btNomesMaisculos_Click(sender As Object, e As EventArgs) Handles btNomesMaisculos.Click
        ' Mode 1 goes with the uppercase prompt; the next two buttons pass 2 (lowercase) and 3
        ' (first letter uppercase).
        ConfirmaAuxilio("Passar os nomes de todos os funcionários a maiúsculas?", Sub() sAuxilios.AlteraNomesPessoal(1, _LogUtilizadorIP))
    End Sub

    Private Sub btNomesMinusculos_Click(sender As Object, e As EventArgs) Handles btNomesMinusculos.Click
        ConfirmaAuxilio("Passar os nomes de todos os funcionários a minúsculas?", Sub() sAuxilios.AlteraNomesPessoal(2, _LogUtilizadorIP))
    End Sub

    Private Sub btPrimeiraLetraMaiuscula_Click(sender As Object, e As EventArgs) Handles btPrimeiraLetraMaiuscula.Click
        ConfirmaAuxilio("Passar a primeira letra de cada nome a maiúscula?", Sub() sAuxilios.AlteraNomesPessoal(3, _LogUtilizadorIP))
    End Sub

    Private Sub btCorrigirEscaloes_Click(sender As Object, e As EventArgs) Handles btCorrigirEscaloes.Click
        ConfirmaAuxilio("Corrigir os escalões com índices errados?", Sub() sAuxilios.CorrigeEscaloesComIndicesErrados(_IDEscola, _LogUtilizadorIP))
    End Sub

    Private Sub btGravarGuia_Click(sender As Object, e As EventArgs) Handles btGravarGuia.Click
        ' Both numbers are checked before CInt is used. The lambda reads the text boxes again when
        ' Yes is clicked.
        If Not IsNumeric(txtNGuiaAntiga.Text) OrElse Not IsNumeric(txtNGuiaNova.Text) Then
            Utils.MostraMessageBox("Validação", "Número de guia inválido.")
            Exit Sub
        End If
        ConfirmaAuxilio("Alterar a guia nº " & txtNGuiaAntiga.Text & " para o nº " & txtNGuiaNova.Text & "?",
                        Sub() sAuxilios.AlteraNumeroGuia(_IDEscola, CInt(txtNGuiaAntiga.Text), CInt(txtNGuiaNova.Text), _LogUtilizadorIP))
    End Sub

    Private Sub btGravarProcessos_Click(sender As Object, e As EventArgs) Handles btGravarProcessos.Click
        If Not IsNumeric(txtProcessoAntigo.Text) OrElse Not IsNumeric(txtProcessoAtual.Text) Then
            Utils.MostraMessageBox("Validação", "Número de processo inválido.")
            Exit Sub
        End If
        ' A primary key of 0 is treated as "no staff with this process number", so the old number
        ' must exist.
        If sPessoal.GetPKPessoalPeloProcesso(CInt(txtProcessoAntigo.Text)) = 0 Then
            Utils.MostraMessageBox("Validação", "O processo " & txtProcessoAntigo.Text & " não existe.")
            Exit Sub
        End If
        ' The new number must not already belong to anyone, so the change cannot create a
        ' duplicate process number.
        If sPessoal.GetPKPessoalPeloProcesso(CInt(txtProcessoAtual.Text)) <> 0 Then
            Utils.MostraMessageBox("Validação", "O processo " & txtProcessoAtual.Text & " já existe.")
            Exit Sub
        End If
        ConfirmaAuxilio("Alterar o processo nº " & txtProcessoAntigo.Text & " para o nº " & txtProcessoAtual.Text & "?",
                        Sub() sAuxilios.AlteraNumeroProcesso(CInt(txtProcessoAntigo.Text), CInt(txtProcessoAtual.Text), _LogUtilizadorIP))
    End Sub

    Private Sub btRecalcularTributavelIRS_Click(sender As Object, e As EventArgs) Handles btRecalcularTributavelIRS.Click
        Dim jan As New JRecalculaTributavelIRS
        jan.ShowDialog()
    End Sub

    ''' <summary>The additional months of the chosen year (or the program's year), keys above 12 of the payroll months.</summary>
    Private Sub btAlterarAtividade519_Click(sender As Object, e As EventArgs) Handles btAlterarAtividade519.Click
        ' Falls back to the program's civil year when no year is chosen in cmbAno.
        Dim ano = If(cmbAno.SelectedItem Is Nothing, UserHelper.AnoCivilPrograma, CInt(cmbAno.SelectedValue))
        ' The shared list is emptied first, so a repeated click does not carry over, or re-add,
        ' the months of an earlier click.
        _LMesesAdicionaisAtiv519.Clear()
        For Each m In sUtilVenc.DaListaMesesParaFazerVencimento(_IDEscola, ano)
            ' Only the additional months pass, the opposite of the filter in PreencheComboMeses.
            If m.Key > 12 Then _LMesesAdicionaisAtiv519.Add(m.Key, m.Value)
        Next
        Dim jan As New JAlterarAtividade519
        jan.PopulateForm(_LMesesAdicionaisAtiv519)
        jan.ShowDialog()
    End Sub

    Private Sub btRecalcularIRSMesAdicionalExames_Click(sender As Object, e As EventArgs) Handles btRecalcularIRSMesAdicionalExames.Click
        ' Stored in the field and then handed to the window, so the selection window works on the
        ' same list.
        _LMesesAdicionaisRecalcIRS = sAuxilios.GetMesesAdicionaisRecalculoIRS(_IDEscola)
        Dim jan As New JSelecionaMesesRecalculoIRSExames
        jan.PopulateForm(_LMesesAdicionaisRecalcIRS)
        jan.ShowDialog()
    End Sub

    ''' <summary>As btVencJan2015, for the payroll of January 2013.</summary>
    Private Sub btVencJan2013_Click(sender As Object, e As EventArgs) Handles btVencJan2013.Click
        ' Clears the error text and results of any earlier run, so the completion callback reports
        ' only this run.
        _ErroBarraProgresso = ""
        _LdtoVencimentosRecalcularIRS.Clear()
        ' The first lambda does the work in the task. The second runs when it completes and shows
        ' either the errors or the results window.
        Me.StartAsyncTask(Sub()
                              Try
                                  ' Year 2013 and month 1 are fixed here, and the text labels this
                                  ' recalculation run.
                                  Dim LIDVencimentos = sAuxilios.GetFKVencimentoParaRecalcularVenc(2013, 1, "Auxilio Recalculo IRS JANEIRO 2013")
                                  _LdtoVencimentosRecalcularIRS = sAuxilios.RecalculaIRS_NovasTabelasIRS(_IDEscola, 2013, 1, 1, LIDVencimentos, False, "", "", Nothing, _NIFEscola)
                              Catch ex As Exception
                                  ' The exception is not rethrown; its text is kept so the
                                  ' completion callback shows it instead of the results.
                                  _ErroBarraProgresso = ex.ToString
                              Finally
                                  ' In Finally, so the task is marked finished even when the
                                  ' recalculation throws.
                                  Me.SetAsyncTaskAsFinished()
                              End Try
                          End Sub,
                          Sub()
                              ' On error the popup replaces the results window, and the list from
                              ' a failed run is never shown.
                              If Trim(_ErroBarraProgresso) <> "" Then Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
                              Dim jan As New JRecalculaVencNovasTabelasIRS
                              jan.PopulateForm(2013, 1, _LdtoVencimentosRecalcularIRS)
                              jan.ShowDialog()
                          End Sub, 6000, "", Nothing)
    End Sub

End Class
