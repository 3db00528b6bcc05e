' Builds a PDF deductions control map for the payroll sheet held in
' ReportingHelper.Reporting_Folha_Vencimentos. The click handler checks that the sheet has been
' saved, then ImprimirMapa splits the sheet's distinct sheet numbers into groups of exactly seven.
' For each group it asks ImpressoesService.PrintMapa090 for data and renders one report through
' GeraRelatorio. Groups with no rows give no stream, and the remaining PDFs are merged into one
' download.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class PE090
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Metodos comuns a todos os relatórios"

    ''' <summary>
    ''' The long report name is the tooltip text set on cmdReport, so editing the tooltip renames
    ''' the report.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns a constant False, so this report is never flagged as holding personal data.
    ''' </summary>
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Printing goes through the button's click, so callers of the interface get the same
    ''' saved-sheet check as a user click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Call cmdReport.PerformClick()
    End Sub

#End Region

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' A primary key of 0 means the sheet has not been saved yet, so nothing is printed.
        If ReportingHelper.Reporting_Folha_Vencimentos.PK_FolhaVencimentos = 0 Then
            Utils.MostraMessageBox("Impressões", "As Folhas ainda não foram gravadas.")
            Exit Sub
        End If

        ImprimirMapa(ReportingHelper.Reporting_Folha_Vencimentos)
    End Sub

    ''' <summary>
    ''' Groups the sheet numbers into sets of seven, one report run per set, and sends the merged
    ''' PDF or shows a no-data message.
    ''' </summary>
    Private Sub ImprimirMapa(ByVal Folha As DTOFolhaVencimentos)
        Cursor = Cursors.WaitCursor
        Dim ImpressoesSvc As New ImpressoesService
        Dim DTInsc As DataTable
        Cursor = Cursors.WaitCursor
        Dim StreamsRelatorios As New List(Of IO.Stream)
        Dim ListaFiltros As New Dictionary(Of Integer, List(Of String))
        'todas as Folhas selecionadas
        Dim ListaUnicaFolhas As New List(Of String)
        Dim ContF As Integer
        Dim Folhasconcat As String

        ContF = 1
        ' Header text built from the month name returned by Utils.DaNomeMes, a hyphen and the
        ' year, shared by every group's report.
        Folhasconcat = Utils.DaNomeMes(Folha.Mes_Folha, False) & "-" & Folha.Ano_Folha

        For Each LinhaDesc As DTOFolhaVencimentosDescricao In Folha.FolhaVenc_Descricao
            ' Lines marked as ADSE, CGA or SS employer-contribution entries are left out of the
            ' grouping.
            If LinhaDesc.EntidadePatronal_ADSE OrElse LinhaDesc.EntidadePatronal_CGA OrElse LinhaDesc.EntidadePatronal_SS Then
                'nao criar contendo da entidade patronal
            Else
                ' A group is closed only when an eighth distinct number arrives, so a full group
                ' waits in ListaUnicaFolhas until then. With 10 distinct numbers, keys 1 and 2 end
                ' up holding 7 and 3 numbers. Contains checks only the current group.
                If ListaUnicaFolhas.Count = 7 Then

                    Dim NovaLstUnicaFolhas As New List(Of String)
                    NovaLstUnicaFolhas = ListaUnicaFolhas
                    ListaFiltros.Add(ContF, NovaLstUnicaFolhas)
                    ContF = ContF + 1
                    ListaUnicaFolhas = New List(Of String)  'colocamos uma nova lista
                    If Not ListaUnicaFolhas.Contains(LinhaDesc.Numero_Folha) Then
                        ListaUnicaFolhas.Add(LinhaDesc.Numero_Folha)
                    End If
                Else
                    'não atingimos ainda as 7 folhas por pagina, continuamos
                    If Not ListaUnicaFolhas.Contains(LinhaDesc.Numero_Folha) Then
                        ListaUnicaFolhas.Add(LinhaDesc.Numero_Folha)
                    End If
                End If
            End If
        Next

        'temos de vereificar se o ultimo ciclo tem sete folhas, senão preenchê-lo com a string vazia para o eng. do relatório
        'caso temhos de criar uma nova linha, porque a ultima tinha 7 nomes
        Dim CriarLinhaNova As Boolean = False
        ' Pads the open group with empty strings up to seven entries, because the report always
        ' fills seven column slots.
        While ListaUnicaFolhas.Count <> 7
            CriarLinhaNova = True
            ListaUnicaFolhas.Add("")
        End While

        ' These two checks add the last group in every case. A padded group is added here, and so
        ' is a full group when earlier groups exist. A full first group with nothing before it is
        ' added by the next check, since ContF is still 1.
        If CriarLinhaNova = True OrElse ListaFiltros.Count > 0 Then
            ListaFiltros.Add(ContF, ListaUnicaFolhas)
        End If


        If ListaFiltros.Count = 0 AndAlso ContF = 1 Then
            'nao tem filtros, mas criamos um para nao ficar sem relatórios
            ListaFiltros.Add(ContF, ListaUnicaFolhas)   'apesar de ter o ListaUnicaFolhas vazio, nao iremos entrar no Foreach
        End If

        ' Each key is one report run. Its seven names go both to the data query and to the
        ' report's column formulas.
        For Each Linha As Integer In ListaFiltros.Keys
            DTInsc = ImpressoesSvc.PrintMapa090(UserHelper.IDDaEscola, ListaFiltros(Linha), Folha, UserHelper.TratarNumDiasSSHorIncompletos, UserHelper.EscolaNIFEscola)
            Dim Stream As IO.Stream = GeraRelatorio(DTInsc, ListaFiltros(Linha), Folhasconcat, Folha.Fonte_Financiamento)
            If Stream IsNot Nothing Then StreamsRelatorios.Add(Stream)
        Next

        ' An empty list means every group returned no rows.
        If StreamsRelatorios.Count > 0 Then
            MyBase.SendFile(Utils.JuntarVariosPDFsNumSo(Me, StreamsRelatorios), "MapaControlo_Descontos.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        Else
            Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns Nothing for an empty table so the caller skips it. Otherwise it fills the logo
    ''' subreport, header fields and seven column labels and exports a PDF stream.
    ''' </summary>
    Private Function GeraRelatorio(DT As DataTable, LF As List(Of String), AnoMes As String, FonteFinac As Integer) As IO.Stream
        If DT.Rows.Count = 0 Then Return Nothing
        Dim s As IO.Stream = Nothing
        Using Rpt = New PE090_MapaControloVencimentos_Descontos
            'Coloca logotipos
            Rpt.Subreports.Item(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            'Para Colocarmos as fotos dinamicamente nos relatorios
            Rpt.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Rpt.Database.Tables(0).SetDataSource(DT)

            For i As Integer = 0 To LF.Count - 1
                Dim TempFF As String = ""
                ' A blank padding slot gives an empty label. Slot i gets formula NF(i+1), so slot
                ' 0 becomes "'FV12'" for number 12.
                If LF(i) <> "" Then TempFF = "FV" & LF(i)
                Rpt.DataDefinition.FormulaFields("NF" & CStr(i + 1)).Text = "'" & TempFF & "'"
            Next

            'Mes e áno das folhas
            Rpt.DataDefinition.FormulaFields("MesAno").Text = "'" & AnoMes & "'"
            'Fonte de Financiamento
            Rpt.DataDefinition.FormulaFields("FF").Text = "'- FF " & FonteFinac & "'"
            'Nome identificativo do relatório. Obrigação do Ministério da Educação na impressão dos mesmos
            Rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE090'"
            'Coloca a morada ,telefone, fax e e.mail da escola
            Rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The stream is exported before the Using block disposes the report, and is then
            ' returned to the caller.
            Dim tmpStream As IO.Stream = Rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

            s = tmpStream
        End Using

        Return s
    End Function

End Class
