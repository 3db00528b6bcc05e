' Shows a grid of retroactive allowance amounts, one row per record, and lets the caller either
' apply their totals or pick a process from the list. The caller passes a list of DTOs to
' PopulateForm, which stores it, fills the grid through PreencheGrid, and decides which buttons to
' show. Each grid row keeps its DTO in Tag, and the export, apply, double-click and refresh
' handlers read amounts from those tags rather than from the formatted cell text. Applying raises
' Aplicou with the summed retroactive amounts, while double-clicking in general-listing mode
' raises EscolheuVencimento; both close and dispose the form before raising.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web
Public Class JAuxilioRetroativosTaxaReducao 'Inherits from FormBase
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Service used to check whether retroactives were already applied: per vencimento in
    ''' PopulateForm and per person in the refresh handler.
    ''' </summary>
    Dim sAux As New AuxiliosService
    Dim _ldto As New List(Of DTOPessoalAuxiliosVencimentoSet2014)
    ''' <summary>
    ''' True when the list is a general listing; it swaps the visible buttons and turns on
    ''' double-click selection.
    ''' </summary>
    Dim _ListagemGeral As Boolean = False
    Public Event Aplicou(ByVal TotalVencimento As Double, ByVal TotalDoenca As Double, ByVal TotalSFN As Double, ByVal TotalSuplementos As Double, ByVal TotalGratificacoes As Double)
    Public Event EscolheuVencimento(ByVal NumProcesso As Integer)

    ''' <summary>
    ''' When LDTO is Nothing, nothing is changed: the grid and button visibility stay as the
    ''' designer left them.
    ''' </summary>
    Public Sub PopulateForm(ByVal PKVencimento As Integer, ByVal LDTO As List(Of DTOPessoalAuxiliosVencimentoSet2014), ByVal ListagemGeral As Boolean)

        _ListagemGeral = ListagemGeral

        If LDTO Is Nothing = False Then
            _ldto = LDTO
            PreencheGrid()

            If _ListagemGeral Then
                btAplicar.Visible = False
                btAtualizarJaProcessados.Visible = True
            Else
                btAtualizarJaProcessados.Visible = False
                ' Apply is only ever shown here, never hidden, and only when all rows share one
                ' _FKPessoal and PKVencimento has not been applied yet. For example, rows for two
                ' people give a distinct count of 2, so the button keeps its default visibility.
                If (From x In _ldto Select x._FKPessoal).Distinct().Count = 1 Then
                    If sAux.CheckJaAplicouRetroativosTaxaReducaoSetembro2014(PKVencimento) = False Then
                        btAplicar.Visible = True
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rows are added in name order. The last column is the sum of the five retroactive amounts
    ''' rounded to two decimals, for example 12.50 + 3.25 + 0 + 1.10 + 0 = 16.85.
    ''' </summary>
    Private Sub PreencheGrid()

        Me.Cursor = Cursors.WaitCursor

        DGAbonos.Clear()

        ' A Nothing list leaves the grid empty after Clear.
        If _ldto Is Nothing Then Exit Sub
        For Each j As DTOPessoalAuxiliosVencimentoSet2014 In _ldto.OrderBy(Function(x) x._Nome)
            DGAbonos.Rows.Add(j._NumeroProcesso, j._Nome, _
                              j._FF, _
                              Utils.FormatarTexto2CasaDecimais(j._TotalVencimento), Utils.FormatarTexto2CasaDecimais(j._TotalVencimentoRetroativo), _
                              Utils.FormatarTexto2CasaDecimais(j._TotalSFN), Utils.FormatarTexto2CasaDecimais(j._TotalSFNRetroativo), _
                              Utils.FormatarTexto2CasaDecimais(j._TotalDoenca), Utils.FormatarTexto2CasaDecimais(j._TotalDoencaRetroativo), _
                              Utils.FormatarTexto2CasaDecimais(j._TotalSuplementos), Utils.FormatarTexto2CasaDecimais(j._TotalSuplementosRetroativo), _
                              Utils.FormatarTexto2CasaDecimais(j._TotalGratificacao), Utils.FormatarTexto2CasaDecimais(j._TotalGratificacaoRetroativo), Utils.FormatarTexto2CasaDecimais(Math.Round(j._TotalVencimentoRetroativo + j._TotalDoencaRetroativo + j._TotalSFNRetroativo + j._TotalSuplementosRetroativo + j._TotalGratificacaoRetroativo, 2)))

            ' Storing the DTO lets later handlers work with the raw Double values instead of the
            ' formatted text.
            CType(DGAbonos.LastRow, DataGridViewRow).Tag = j
            ' Rows already applied are shown as white text on green.
            If j._JaAplicouRetroativos = True Then
                CType(DGAbonos.LastRow, DataGridViewRow).DefaultCellStyle.BackColor = System.Drawing.Color.Green
                CType(DGAbonos.LastRow, DataGridViewRow).DefaultCellStyle.ForeColor = System.Drawing.Color.White
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExcel.Click

        ' An empty grid produces no download.
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        'GERA TABELA para exportar para Excel
        Dim TAB As New DataTable
        TAB.Columns.Add("Processo", GetType(Integer))
        TAB.Columns.Add("Nome", GetType(String))
        TAB.Columns.Add("FF", GetType(Integer))
        TAB.Columns.Add("Vencimento Anterior", GetType(Double))
        TAB.Columns.Add("Vencimento Retroativo", GetType(Double))
        TAB.Columns.Add("Doenca Anterior", GetType(Double))
        TAB.Columns.Add("Doenca Retroativo", GetType(Double))
        TAB.Columns.Add("Sub Natal Anterior", GetType(Double))
        TAB.Columns.Add("Sub Natal Retroativo", GetType(Double))
        TAB.Columns.Add("Suplementos Anterior", GetType(Double))
        TAB.Columns.Add("Suplementos Retroativo", GetType(Double))
        TAB.Columns.Add("Gratificações Anterior", GetType(Double))
        TAB.Columns.Add("Gratificações Retroativo", GetType(Double))
        TAB.Columns.Add("Total Retroativo", GetType(Double))
        TAB.Columns.Add("Ja Aplicou Retroativo", GetType(String))

        TAB.AcceptChanges()

        ' Export follows the grid order, sorted by name. The total is read back from the grid cell
        ' with CDbl, so it is the two-decimal value that was displayed.
        For Each r As DataGridViewRow In DGAbonos.Rows
            Dim j As DTOPessoalAuxiliosVencimentoSet2014 = r.Tag
            TAB.Rows.Add(j._NumeroProcesso, j._Nome, j._FF, _
                        j._TotalVencimento, j._TotalVencimentoRetroativo, _
                        j._TotalDoenca, j._TotalDoencaRetroativo, _
                        j._TotalSFN, j._TotalSFNRetroativo, _
                        j._TotalSuplementos, j._TotalSuplementosRetroativo, _
                        j._TotalGratificacao, j._TotalGratificacaoRetroativo, CDbl(r.Cells(Me.dgtTotal.Name).Value), IIf(j._JaAplicouRetroativos, "SIM", "NÃO"))
        Next

        ' The table is converted to Excel bytes and sent to the browser as a download.
        MyBase.SendFile(UiExtensions.ExportToNewByteArrayExcel(TAB), "RetroativosTaxaReducao.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAplicar.Click

        Dim myYesOrNoMessageBox As New MyYesOrNoMessageBox() With {.TituloMensagem = "Auxilio", .ConteudoMensagem = "Aplicar estes Retroativos ao Vencimento?"}
        ' AplicaRetroativo runs only if the user confirms with the Yes button.
        AddHandler myYesOrNoMessageBox.BotaoSimClicked, AddressOf AplicaRetroativo

        myYesOrNoMessageBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sums the unrounded retroactive amounts over every grid row. Each total is rounded to two
    ''' decimals only when the event is raised.
    ''' </summary>
    Private Sub AplicaRetroativo()

        Dim TotalVencimento As Double = 0
        Dim TotalDoenca As Double = 0
        Dim TotalSFN As Double = 0
        Dim TotalSuplementos As Double = 0
        Dim TotalGratificacoes As Double = 0

        For Each r As DataGridViewRow In DGAbonos.Rows
            Dim dto As DTOPessoalAuxiliosVencimentoSet2014 = r.Tag
            TotalVencimento += dto._TotalVencimentoRetroativo
            TotalDoenca += dto._TotalDoencaRetroativo
            TotalSFN += dto._TotalSFNRetroativo
            TotalSuplementos += dto._TotalSuplementosRetroativo
            TotalGratificacoes += dto._TotalGratificacaoRetroativo
        Next

        ' The form is closed and disposed before Aplicou is raised, so handlers receive only the
        ' totals and should not use this form's controls.
        MyBase.Close()
        MyBase.Dispose()

        RaiseEvent Aplicou(Math.Round(TotalVencimento, 2), Math.Round(TotalDoenca, 2), Math.Round(TotalSFN, 2), Math.Round(TotalSuplementos, 2), Math.Round(TotalGratificacoes, 2))

    End Sub

    Private Sub DGAbonos_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGAbonos.CellDoubleClick

        ' Selection only works in general-listing mode. RowIndex is -1 for a header double-click,
        ' so those clicks are ignored.
        If _ListagemGeral = True AndAlso e.RowIndex >= 0 Then
            Dim dto As DTOPessoalAuxiliosVencimentoSet2014 = CType(DGAbonos.Rows(e.RowIndex), DataGridViewRow).Tag

            MyBase.Close()
            MyBase.Dispose()

            RaiseEvent EscolheuVencimento(dto._NumeroProcesso)

        End If

    End Sub

    ''' <summary>
    ''' Re-queries the applied state for each person. Rows turn green when the check is True but are
    ''' never reset to the default colours when it is False.
    ''' </summary>
    Private Sub btAtualizarJaProcessados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAtualizarJaProcessados.Click
        Me.Cursor = Cursors.WaitCursor
        For Each r As DataGridViewRow In DGAbonos.Rows
            Dim dto As DTOPessoalAuxiliosVencimentoSet2014 = CType(r, DataGridViewRow).Tag
            dto._JaAplicouRetroativos = sAux.CheckJaAplicouRetroativosTaxaReducaoSetembro2014PorPessoal(dto._FKPessoal)
            If dto._JaAplicouRetroativos Then
                r.DefaultCellStyle.BackColor = System.Drawing.Color.Green
                r.DefaultCellStyle.ForeColor = System.Drawing.Color.White
            End If
            CType(r, DataGridViewRow).Tag = dto
        Next
        DGAbonos.Update()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub linkL_LinkClicked(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.LinkLabelLinkClickedEventArgs) Handles linkL.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The PDF path is the application's physical web path plus a fixed relative file. Any
            ' failure restores the cursor and shows the full exception text in a message box.
            Dim filePath As String = Utils.GetPhysicalWebPath(Me) & "MISI_Util\Vencimentos_Outubro_2014.pdf"
            MyBase.SendFile(filePath, "Vencimentos_Outubro_2014.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Erro", ex.ToString)
        End Try
    End Sub

End Class
