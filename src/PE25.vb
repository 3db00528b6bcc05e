' Builds and downloads the salary-sheet report set for a saved sheet, as one merged PDF or as
' Excel files. A click, or Print, checks that the sheets were saved and opens the
' EscolherFolhaVenc dialog, whose PodeImprimir event calls ImprimirMapa with the chosen sheet, the
' output format, any teaching groups and the checker's name. ImprimirMapa copies the school's
' header data into fields. With no groups chosen it builds the reports for each sheet description
' inline; with groups it hands GeraMapa and MostraResultados to StartAsyncTask, and these share
' results through _ListaPDF and _ErroBarraProgresso. Every Imprime* function fills a Crystal
' report and exports it as Excel or PDF according to _ImpExcel.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs

''' <summary>
''' Implementing IAmReportButton lets a host read the report's names from the button and start it
''' through Print, without knowing this control.
''' </summary>
Public Class PE25
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' Output format chosen in the dialog. Every Imprime* function reads it, so ImprimirMapa must
    ''' set it before any report is built.
    ''' </summary>
    Private _ImpExcel As Boolean = False
    ''' <summary>
    ''' A non-empty list sends printing down the per-teaching-group background path instead of the
    ''' per-description path.
    ''' </summary>
    Private _LGrupoDocencia As New List(Of DTOGrupoDocencia)
    ''' <summary>
    ''' These header fields are snapshotted by ImprimirMapa so that report builders, including the
    ''' background GeraMapa, read fields rather than UserHelper. Name, address and postal code are
    ''' passed through FazTexto when stored; phone, fax and email are passed through it only when
    ''' written to the report.
    ''' </summary>
    Private _LogotiposRelatoriosDataTable As New DataTable
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaNIFEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""
    ''' <summary>
    ''' Passed as the school key to every service query below.
    ''' </summary>
    Private _IDDaEscola As Integer = 0
    ''' <summary>
    ''' Empty means the background run succeeded. GeraMapa writes the exception text here and
    ''' MostraResultados checks it before sending anything.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Streams built by GeraMapa for MostraResultados to send. It is recreated at the start of each
    ''' grouped run.
    ''' </summary>
    Private _ListaPDF As New List(Of IO.Stream)
    ''' <summary>
    ''' Holds the chosen sheet for GeraMapa, which takes no parameters.
    ''' </summary>
    Private _Folha As DTOFolhaVencimentos = Nothing
    ''' <summary>
    ''' Goes to the AsistenteTecnico formula field of the cover and employer-entity reports.
    ''' </summary>
    Private _ConferidoPor As String = ""

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The tooltip text of the button serves as the long report name.
            Return Me.ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Routes Print through the click handler so that the saved-sheet check and the dialog run
        ' in both cases.
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' A primary key of 0 means the sheets have not been saved yet. In that case only a message
        ' is shown and no dialog opens.
        If ReportingHelper.Reporting_Folha_Vencimentos.PK_FolhaVencimentos = 0 Then ' pode tentar imprimir um então e já deu o aviso qd fez gravar
            Utils.MostraMessageBox("Impressões", "As Folhas ainda não foram gravadas.")

        Else
            Dim EscolherFolhas As New EscolherFolhaVenc
            ' The handler is attached to a dialog created on each click, so ImprimirMapa runs only
            ' when that dialog raises PodeImprimir.
            AddHandler EscolherFolhas.PodeImprimir, AddressOf ImprimirMapa
            EscolherFolhas.PopulateForm()
            EscolherFolhas.ShowDialog()
        End If
    End Sub

    Private Sub ImprimirMapa(Folha As DTOFolhaVencimentos, ImpExcel As Boolean, LGrupoDocencia As List(Of DTOGrupoDocencia), ConferidoPor As String)
        ' All shared fields are set before the path is chosen, because the background GeraMapa
        ' reads them instead of arguments.
        Me.Cursor = Cursors.WaitCursor
        Me._ImpExcel = ImpExcel
        Me._LGrupoDocencia = LGrupoDocencia
        '
        Me._LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        Me._EscolaNomeEscolaImpressao = FazTexto(UserHelper.EscolaNomeEscolaImpressao)
        Me._EscolaNIFEscola = UserHelper.EscolaNIFEscola
        Me._EscolaMoradaEscola = FazTexto(UserHelper.EscolaMoradaEscola)
        Me._EscolaCodigoPostalEscola = FazTexto(UserHelper.EscolaCodigoPostalEscola)
        Me._EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        Me._EscolaFaxEscola = UserHelper.EscolaFaxEscola
        Me._EscolaEmailEscola = UserHelper.EscolaEmailEscola
        Me._IDDaEscola = UserHelper.IDDaEscola
        Me._ConferidoPor = ConferidoPor
        '
        If Me._LGrupoDocencia.Count > 0 Then
            ' The grouped path returns at once. The cursor goes back to the default in
            ' MostraResultados when the task ends.
            ImprimirMapaPorGrupoDocencia(Folha)

        Else
            Dim BD As InovarServices.Pessoal.ImpressoesService = New InovarServices.Pessoal.ImpressoesService
            Dim UtilV As New InovarServices.Pessoal.UtilVencimentosFolhas
            Dim UtilV_Serv As New InovarServices.Pessoal.UtilVencimentosService
            Me.Cursor = Cursors.WaitCursor
            Dim ListaStreamPDFs As New List(Of IO.Stream)
            Dim LvFolha As New List(Of Integer)
            Dim LvFolhaSemCOS As New List(Of Integer)
            ' List holding only vinculo 7. It is used as the query filter for a description whose
            ' FK_Vinculo is 7.
            Dim LvCOS As List(Of Integer) = {7}.ToList
            ' For a single sheet, the vinculos present in the payroll are fetched once and reused
            ' for every description.
            If Folha.Folha_Unica = True Then
                LvFolha = UtilV.DaListaVinculosNosVencimentos(Me._IDDaEscola, Folha.Ano_Folha, Folha.Mes_Folha, Folha.Fonte_Financiamento)
                If Folha.Ano_Folha >= 2021 Then ' não há COS então nas folhas unicas
                    ' RemoveAll changes LvFolha in place, and LvFolhaSemCOS is then the same list
                    ' object. Example: vinculos {1,7,12} in 2022 leave {1,12} for every
                    ' description except vinculo 7.
                    LvFolha.RemoveAll(Function(x) x = 7)
                    LvFolhaSemCOS = LvFolha
                Else
                    LvFolhaSemCOS = LvFolha
                End If
            End If
            For Each Vinculo In Folha.FolhaVenc_Descricao
                '
                If Folha.Folha_Unica = False Then
                    ' For separate sheets, each description queries only its own vinculo. LvFolha
                    ' is its own list here because the single-sheet branch never ran.
                    LvFolha.Clear() : LvFolha.Add(Vinculo.FK_Vinculo)
                Else
                    ' With a single sheet, a vinculo-7 description queries only {7}. Before 2021,
                    ' the others still receive a list that can include 7.
                    If Vinculo.FK_Vinculo = 7 Then
                        LvFolha = LvCOS
                    Else
                        LvFolha = LvFolhaSemCOS
                    End If
                End If
                Dim DescFolha As String = Vinculo.Descricao_Folha
                ' assinala a FF se fôr FF_123
                If {InovarServices.GLOBAL_.FFService.GetFF_123(Folha.Ano_Folha, Folha.Mes_Folha, ""), 242, 243}.Contains(Folha.Fonte_Financiamento) Then
                    DescFolha += " (FF " & Folha.Fonte_Financiamento & ")"
                End If

                ' These counts appear on the report as TotalDocentes and TotalNDocentes. They are
                ' rebuilt for each description.
                Dim NumD As Integer = 0
                Dim ListaClassificacoesEconomicasAbonosP1 As New List(Of String)
                Dim NumND As Integer = 0
                Dim ListaClassificacoesEconomicasDescontosP1 As New List(Of String)
                '
                For Each DV In Vinculo.FolhaVencDescr_Rubricas
                    '
                    If Vinculo.FK_Vinculo = 0 Then
                        ' For vinculo 0 with no employer-entity flag, rubrics that any of the four
                        ' pension or insertion-contract checks accept are left out of the counts.
                        If Vinculo.EntidadePatronal_ADSE = False AndAlso Vinculo.EntidadePatronal_CGA = False AndAlso Vinculo.EntidadePatronal_SS = False AndAlso (UtilV_Serv.CheckAbono_OutrasPensoes(DV.Sigla_Rubrica) = True OrElse UtilV_Serv.CheckAbono_R_OutrasPensoes(DV.Sigla_Rubrica) = True OrElse UtilV_Serv.CheckAbono_ContEmpregInsercao(DV.Sigla_Rubrica) = True OrElse UtilV_Serv.CheckAbono_R_ContEmpregInsercao(DV.Sigla_Rubrica) = True) Then
                            Continue For
                        End If
                    End If
                    Dim ListaAbonosDeste = UtilV.GetValoresAbonosFolhaVencimentosComFuncionarios(Me._IDDaEscola, Folha.Ano_Folha, Folha.Mes_Folha, Folha.Fonte_Financiamento, Vinculo.FK_Vinculo, Folha.Folha_Unica, DV.FK_Rubrica, Vinculo.EntidadePatronal_ADSE, Vinculo.EntidadePatronal_CGA, Vinculo.EntidadePatronal_SS, False, New List(Of String))
                    ' Rows with PK_VencimentoAbonos -1 feed the first list and rows with 0 feed
                    ' the second. Each list skips classifications already in the other. Because
                    ' this line runs first for each rubric, a classification seen in both kinds of
                    ' row counts only in the first list.
                    ListaClassificacoesEconomicasAbonosP1.AddRange((From x In ListaAbonosDeste Where x.PK_VencimentoAbonos = -1 And ListaClassificacoesEconomicasDescontosP1.Contains(x.Classificacao_Economica) = False Select x.Classificacao_Economica).Distinct.ToList)
                    ListaClassificacoesEconomicasDescontosP1.AddRange((From x In ListaAbonosDeste Where x.PK_VencimentoAbonos = 0 And ListaClassificacoesEconomicasAbonosP1.Contains(x.Classificacao_Economica) = False Select x.Classificacao_Economica).Distinct.ToList)
                Next
                ' Distinct is needed because AddRange across rubrics can repeat a classification.
                ' Example: {"01","02","01"} gives NumD 2.
                NumD = ListaClassificacoesEconomicasAbonosP1.Distinct.Count
                NumND = ListaClassificacoesEconomicasDescontosP1.Distinct.Count
                '
                Select Case True
                    ' Select Case True takes the first true case, so any employer-entity flag wins
                    ' over the vinculo -1 case. This sheet is built from the rubric list alone,
                    ' with no service query.
                    Case Vinculo.EntidadePatronal_ADSE, Vinculo.EntidadePatronal_CGA, Vinculo.EntidadePatronal_SS
                        Dim StreamPDF As IO.Stream = ImprimeFolhaEntidadePatronal(Vinculo.FolhaVencDescr_Rubricas, Folha.Ano_Folha, DaNomeMes(Folha.Mes_Folha, False), DescFolha, Vinculo.Numero_Folha, NumD, NumND, Folha.Fonte_Financiamento)
                        If StreamPDF IsNot Nothing Then
                            ListaStreamPDFs.Add(StreamPDF)
                        End If
                    ' Applies to vinculo -1 from 2013 on. A vinculo -1 before 2013 falls to Case
                    ' Else.
                    Case Vinculo.FK_Vinculo = -1 And Folha.Ano_Folha >= 2013 ' Outras Pensões
                        Dim DTOP As New DataTable
                        ' Only an "Outras Pensões" description queries the summary table. Its
                        ' counts then replace NumD and NumND with the number of rows whose Tipo is
                        ' 'D' and 'ND'.
                        If Vinculo.Descricao_Folha.StartsWith("Outras Pensões") Then
                            DTOP = BD.ImprimirMapa026(Me._IDDaEscola, Folha.Ano_Folha, Folha.Mes_Folha, Folha.Fonte_Financiamento, LvFolha, "", True, Vinculo.PK_FolhaVencDescricao)
                            If DTOP.Rows.Count > 0 Then
                                NumD = DTOP.Select("Tipo = 'D'").Length
                                NumND = DTOP.Select("Tipo = 'ND'").Length
                            End If
                        End If
                        Dim StreamPDF As IO.Stream = ImprimeFolhaEntidadePatronal(Vinculo.FolhaVencDescr_Rubricas, Folha.Ano_Folha, DaNomeMes(Folha.Mes_Folha, False), DescFolha, Vinculo.Numero_Folha, NumD, NumND, Folha.Fonte_Financiamento)
                        If StreamPDF IsNot Nothing Then
                            ListaStreamPDFs.Add(StreamPDF)
                        End If
                        ' The summary report is added after the entity sheet, because list order
                        ' becomes page order in the merged PDF.
                        If DTOP.Rows.Count > 0 Then
                            Dim StreamPDFP As IO.Stream = ImprimeAbonosDescontosFolha(DTOP)
                            If StreamPDFP IsNot Nothing Then
                                ListaStreamPDFs.Add(StreamPDFP)
                            End If
                        End If
                    Case Else
                        '
                        Dim DtRosto = BD.ImprimirMapa027(Me._IDDaEscola, Folha.Ano_Folha, Folha.Mes_Folha, Folha.Fonte_Financiamento, LvFolha, Vinculo, "")
                        Dim StreamPDF1 As IO.Stream = ImprimeRostoFolha(DtRosto, Folha.Ano_Folha, DaNomeMes(Folha.Mes_Folha, False), DescFolha, Vinculo.Numero_Folha, NumD, NumND, Folha.Fonte_Financiamento)
                        '
                        Dim dtAbonosDescontosFolha As DataTable = BD.ImprimirMapa026(Me._IDDaEscola, Folha.Ano_Folha, Folha.Mes_Folha, Folha.Fonte_Financiamento, LvFolha, "", False, 0)
                        Dim StreamPDF2 As IO.Stream = ImprimeAbonosDescontosFolha(dtAbonosDescontosFolha)
                        '
                        Dim Abonos As Dictionary(Of Dictionary(Of Integer, String), DataTable) = BD.ImprimirMapa025_B(Me._IDDaEscola, Folha.Ano_Folha, Folha.Mes_Folha, Folha.Fonte_Financiamento, LvFolha, "")
                        Dim StreamPDF3 As List(Of IO.Stream) = ImprimeAbonosFolha(Abonos)
                        '
                        Dim Descontos As Dictionary(Of Dictionary(Of Integer, String), DataTable) = BD.ImprimirMapa025(Me._IDDaEscola, Folha.Ano_Folha, Folha.Mes_Folha, Folha.Fonte_Financiamento, LvFolha, "")
                        Dim StreamPDF5 As List(Of IO.Stream) = ImprimeDescontosFolha(Descontos)
                        '
                        If StreamPDF1 IsNot Nothing Then
                            ListaStreamPDFs.Add(StreamPDF1)
                        End If
                        If StreamPDF2 IsNot Nothing Then
                            ListaStreamPDFs.Add(StreamPDF2)
                        End If
                        If StreamPDF3 IsNot Nothing Then
                            ListaStreamPDFs.AddRange(StreamPDF3)
                        End If
                        If StreamPDF5 IsNot Nothing Then
                            ListaStreamPDFs.AddRange(StreamPDF5)
                        End If
                End Select
                '
            Next

            If ListaStreamPDFs.Count > 0 Then
                ' In Excel mode, a single stream goes out as an .xls named after the button text.
                ' Several streams are compressed into one zip with .xls entries. In PDF mode
                ' everything is merged into one file.
                If Me._ImpExcel = True Then
                    If ListaStreamPDFs.Count = 1 Then ' envia o mapa sárpor
                        SendFile(ListaStreamPDFs(0), Me.NomeReduzidoRelatorio & ".xls", DownloadContentType.Attachment)
                    Else
                        SendFile(InovarServices.Zip.CompressStreamsToByteArray(ListaStreamPDFs, ".xls"), Me.NomeReduzidoRelatorio & ".zip", DownloadContentType.Attachment)
                    End If
                Else
                    SendFile(JuntarVariosPDFsNumSo(Me, ListaStreamPDFs), "FolhaVencimentos.pdf", DownloadContentType.Pdf)
                End If
            Else
                ' The cursor is restored before the message box, and again after the whole branch
                ' for the success path.
                Me.Cursor = Cursors.Default
                MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ImprimirMapaPorGrupoDocencia(Folha As DTOFolhaVencimentos)
        ' Both shared results are reset here so that streams or errors from an earlier grouped run
        ' cannot be sent again.
        Me._ListaPDF = New List(Of IO.Stream)
        Me._ErroBarraProgresso = ""
        Me._Folha = Folha
        ' StartAsyncTask receives the work method GeraMapa and the completion method
        ' MostraResultados, so _Folha and the other fields must be set before this call.
        StartAsyncTask(AddressOf GeraMapa, AddressOf MostraResultados, 600, "", Nothing)
    End Sub

    Private Sub GeraMapa()
        Dim BD As New InovarServices.Pessoal.ImpressoesService

        Try
            ' Each teaching group gets its own set of four reports. The vinculo filter is an empty
            ' list and the group code is the filter instead.
            For Each GD In Me._LGrupoDocencia

                Dim Grupo = GD.CodGrupo

                ' The title carries the group code and description instead of a sheet description.
                ' It takes the same funding-source suffix as the per-description path.
                Dim DescFolha As String = "Grupo Docência: " & GD.CodGrupo & " - " & GD.DescricaoGrupo
                ' assinala a FF se fôr FF_123
                If {InovarServices.GLOBAL_.FFService.GetFF_123(Me._Folha.Ano_Folha, Me._Folha.Mes_Folha, ""), 242, 243}.Contains(Me._Folha.Fonte_Financiamento) Then
                    DescFolha += " (FF " & Me._Folha.Fonte_Financiamento & ")"
                End If
                Dim DtAbonosDescontos = BD.ImprimirMapa026(Me._IDDaEscola, Me._Folha.Ano_Folha, Me._Folha.Mes_Folha, Me._Folha.Fonte_Financiamento, New List(Of Integer), Grupo, False, 0)
                Dim NumD As Integer = 0
                Dim NumND As Integer = 0
                ' NumD is the number of distinct values in the Numero column of the summary table.
                ' NumND stays 0 on this path.
                NumD = DtAbonosDescontos.Distinct(Of String)("Numero").ToList.Count
                ' Nothing is passed for the description argument, so the cover is selected by the
                ' group code alone.
                Dim DtRosto = BD.ImprimirMapa027(Me._IDDaEscola, Me._Folha.Ano_Folha, Me._Folha.Mes_Folha, Me._Folha.Fonte_Financiamento, New List(Of Integer), Nothing, Grupo)
                '
                Dim StreamPDF0 As IO.Stream = ImprimeRostoFolha(DtRosto, Me._Folha.Ano_Folha, DaNomeMes(Me._Folha.Mes_Folha, False), DescFolha, 0, NumD, NumND, Me._Folha.Fonte_Financiamento)
                ' 2. PDF Com Abonos ou/e Descontos da Folha
                Dim StreamPDF1 As IO.Stream = ImprimeAbonosDescontosFolha(DtAbonosDescontos)
                ' 3. PDFS COM OS ABONOS POR ENTIDADES DE APOIO POLITICO E SINDICAL
                Dim Abonos As Dictionary(Of Dictionary(Of Integer, String), DataTable) = BD.ImprimirMapa025_B(Me._IDDaEscola, Me._Folha.Ano_Folha, Me._Folha.Mes_Folha, Me._Folha.Fonte_Financiamento, New List(Of Integer), Grupo)
                Dim StreamPDF2 As List(Of IO.Stream) = ImprimeAbonosFolha(Abonos)
                ' 4. PDFS COM OS DESCONTOS POR ENTIDADES
                Dim Descontos As Dictionary(Of Dictionary(Of Integer, String), DataTable) = BD.ImprimirMapa025(Me._IDDaEscola, Me._Folha.Ano_Folha, Me._Folha.Mes_Folha, Me._Folha.Fonte_Financiamento, New List(Of Integer), Grupo)
                Dim StreamPDF3 As List(Of IO.Stream) = ImprimeDescontosFolha(Descontos)
                '
                If StreamPDF0 IsNot Nothing Then
                    Me._ListaPDF.Add(StreamPDF0)
                End If
                If StreamPDF1 IsNot Nothing Then
                    Me._ListaPDF.Add(StreamPDF1)
                End If
                If StreamPDF2 IsNot Nothing Then
                    Me._ListaPDF.AddRange(StreamPDF2)
                End If
                If StreamPDF3 IsNot Nothing Then
                    Me._ListaPDF.AddRange(StreamPDF3)
                End If
            Next

        Catch ex As Exception
            Me._ErroBarraProgresso = ex.ToString
        Finally
            ' Finally marks the task as finished whether or not an exception occurred.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub MostraResultados()
        Me.Cursor = Cursors.Default
        ' A recorded error takes precedence: the error popup is shown and nothing is downloaded.
        If Trim(Me._ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(Me._ErroBarraProgresso, "ERROS")

        Else
            If Me._ListaPDF.Count > 0 Then
                ' Delivery follows the same rules as the inline path: one .xls, a zip of .xls
                ' files, or a merged PDF.
                If Me._ImpExcel = True Then
                    If Me._ListaPDF.Count = 1 Then ' envia o mapa sárpor
                        SendFile(Me._ListaPDF(0), Me.NomeReduzidoRelatorio & ".xls", DownloadContentType.Attachment)
                    Else
                        SendFile(InovarServices.Zip.CompressStreamsToByteArray(Me._ListaPDF, ".xls"), Me.NomeReduzidoRelatorio & ".zip", DownloadContentType.Attachment)
                    End If
                Else
                    SendFile(JuntarVariosPDFsNumSo(Me, Me._ListaPDF), "FolhaVencimentos.pdf", DownloadContentType.Pdf)
                End If
            Else
                Me.Cursor = Cursors.Default
                MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the employer-entity sheet straight from the rubric DTOs: one allowance row per
    ''' rubric, with an empty deduction. Returns Nothing when the rubric list is empty.
    ''' </summary>
    Private Function ImprimeFolhaEntidadePatronal(ByVal FD As List(Of DTOFolhaVencDescrRubricas), Ano As Integer, Mes As String, NomeFolha As String, NumeroFolha As Integer, NumeroD As Integer, NumeroND As Integer, FF As Integer) As IO.Stream
        Dim BDGLOBAL As New InovarServices.GLOBAL_.UtilService
        Dim CaracterSeparadorDecimal As String = InovarServices.GLOBAL_.UtilService.DaCaracterSeparadorDecimal
        Dim Quantia As String = ""
        Dim ValorFolha As Double = 0

        Dim StreamPDF1 As System.IO.Stream = Nothing
        ' cria DT de Abonos para preencher o Crystal Report
        Dim DT As New DataTable

        DT.Columns.Add("TipoAbono", GetType(String))
        DT.Columns.Add("ValorAbono", GetType(Double))
        DT.Columns.Add("TipoDesconto", GetType(String))
        DT.Columns.Add("ValorDesconto", GetType(Double))
        DT.AcceptChanges()

        For Each FDR In FD
            ' A rubric's value is the sum of its eight Activ*_Valor amounts.
            Dim Total As Double = (FDR.Activ190_Valor + FDR.Activ191_Valor + FDR.Activ192_Valor + FDR.Activ197_Valor + FDR.Activ198_Valor + FDR.Activ199_Valor + FDR.Activ957_Valor + FDR.Activ519_Valor)
            ' Rubric_Docente adds " (Docentes)" or " (Não Docentes)" to the rubric code and
            ' description.
            Dim NomeDR As String = FDR.Sigla_Rubrica & "    " & FDR.Descricao_Rubrica
            If FDR.Rubrica_Docente = True Then
                NomeDR += " (Docentes)"
            Else
                NomeDR += " (Não Docentes)"
            End If
            DT.Rows.Add(NomeDR, InovarServices.GLOBAL_.UtilService.Arredonda(Total, 2), "", 0)
            ValorFolha += Total
        Next
        DT.AcceptChanges()

        If DT.Rows.Count = 0 Then
            Return Nothing
        End If
        ' The rounded total is turned into text and split on the decimal separator from
        ' DaCaracterSeparadorDecimal. A single-digit fraction is padded: 1234.5 splits into "1234"
        ' and "5", giving words for 1234 euros and 50 cents. A whole amount has no second part and
        ' yields euros only.
        Dim Euros() = Split(InovarServices.GLOBAL_.UtilService.Arredonda(ValorFolha, 2), CaracterSeparadorDecimal)
        If UBound(Euros) = 0 Then
            Quantia = BDGLOBAL.PorExtenso2(Euros(0)) & " euros"
        Else
            Quantia = BDGLOBAL.PorExtenso2(Euros(0)) & " euros e " & BDGLOBAL.PorExtenso2(If(Len(Euros(1)) = 1, Euros(1) & "0", Euros(1))) & " cêntimos "
        End If
        ' Using disposes the report after export, including on the early Excel return.
        Using rpt As New PE027_FV_EP
            ' para preencher o sub-report com logotipos
            rpt.Subreports(0).Database.Tables(0).SetDataSource(Me._LogotiposRelatoriosDataTable)
            rpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Me._EscolaNomeEscolaImpressao & "'"
            ' para preencher a DataTable
            rpt.Database.Tables(0).SetDataSource(DT)
            ' Formula values are set as quoted string literals. Single quotes in the checker's
            ' name are doubled so that the literal stays valid.
            rpt.DataDefinition.FormulaFields("AsistenteTecnico").Text = "'" & Replace(Me._ConferidoPor, "'", "''") & "'"
            rpt.DataDefinition.FormulaFields("NIF").Text = "'" & Me._EscolaNIFEscola & "'"
            rpt.DataDefinition.FormulaFields("QuantiaPagar").Text = "'" & Quantia & "'"
            '
            rpt.DataDefinition.FormulaFields("AnoEconomico").Text = "'" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            ' Example: sheet 3 with funding source 242 prints "3 (FF242)".
            rpt.DataDefinition.FormulaFields("NumFolha").Text = "'" & NumeroFolha & " (FF" & FF & ")'"
            rpt.DataDefinition.FormulaFields("Categoria").Text = "'" & NomeFolha & "'"
            rpt.DataDefinition.FormulaFields("TotalDocentes").Text = "'" & NumeroD & "'"
            rpt.DataDefinition.FormulaFields("TotalNDocentes").Text = "'" & NumeroND & "'"
            '
            rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE025'" ' para imprimir o código do mapa
            '
            rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Me._EscolaMoradaEscola & " - " & Me._EscolaCodigoPostalEscola & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(Me._EscolaTelefoneEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(Me._EscolaFaxEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(Me._EscolaEmailEscola) & "'"
            '
            If Me._ImpExcel = True Then
                StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel)
                Return StreamPDF1
            End If
            StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using
        Return StreamPDF1
    End Function

    ''' <summary>
    ''' Builds the cover page from the query table. The amount payable is total allowances minus
    ''' total deductions; for example, 1000 minus 250.75 gives 749.25 in words. Returns Nothing when
    ''' the table is empty.
    ''' </summary>
    Private Function ImprimeRostoFolha(ByVal DT As DataTable, Ano As Integer, Mes As String, NomeFolha As String, NumeroFolha As Integer, NumeroD As Integer, NumeroND As Integer, FF As Integer) As IO.Stream
        If DT.Rows.Count = 0 Then
            Return Nothing
        End If
        '
        Dim StreamPDF1 As System.IO.Stream = Nothing
        Dim BDGLOBAL As New InovarServices.GLOBAL_.UtilService
        Dim CaracterSeparadorDecimal As String = InovarServices.GLOBAL_.UtilService.DaCaracterSeparadorDecimal
        Dim Quantia As String = ""
        '
        Dim TotalAbono As Double = 0
        Dim TotalDesconto As Double = 0
        For Each row As DataRow In DT.Rows
            ' CDbl throws on DBNull, so every row needs numbers in ValorAbono and ValorDesconto.
            TotalAbono = TotalAbono + CDbl(row.Item("ValorAbono"))
            TotalDesconto = TotalDesconto + CDbl(row.Item("ValorDesconto"))
        Next
        ' The amount in words follows the same split-and-pad rule as the employer-entity sheet.
        Dim Euros() = Split(InovarServices.GLOBAL_.UtilService.Arredonda(TotalAbono - TotalDesconto, 2), CaracterSeparadorDecimal)
        If UBound(Euros) = 0 Then
            Quantia = BDGLOBAL.PorExtenso2(Euros(0)) & " euros"
        Else
            Quantia = BDGLOBAL.PorExtenso2(Euros(0)) & " euros e " & BDGLOBAL.PorExtenso2(If(Len(Euros(1)) = 1, Euros(1) & "0", Euros(1))) & " cêntimos "
        End If
        '
        Using rpt As New PE027_FV_Rosto
            ' para preencher o sub-report com logotipos
            rpt.Subreports(0).Database.Tables(0).SetDataSource(Me._LogotiposRelatoriosDataTable)
            rpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Me._EscolaNomeEscolaImpressao & "'"
            ' para preencher a DataTable
            rpt.Database.Tables(0).SetDataSource(DT)
            ' atenção aos TOTAIS serem DOUBLES
            rpt.DataDefinition.FormulaFields("AsistenteTecnico").Text = "'" & Replace(Me._ConferidoPor, "'", "''") & "'"
            rpt.DataDefinition.FormulaFields("NIF").Text = "'" & Me._EscolaNIFEscola & "'"
            rpt.DataDefinition.FormulaFields("QuantiaPagar").Text = "'" & Quantia & "'"
            '
            rpt.DataDefinition.FormulaFields("AnoEconomico").Text = "'" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            rpt.DataDefinition.FormulaFields("NumFolha").Text = "'" & NumeroFolha & " (FF" & FF & ")'"
            rpt.DataDefinition.FormulaFields("Categoria").Text = "'" & NomeFolha & "'"
            rpt.DataDefinition.FormulaFields("TotalDocentes").Text = "'" & NumeroD & "'"
            rpt.DataDefinition.FormulaFields("TotalNDocentes").Text = "'" & NumeroND & "'"
            '
            rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE025'" ' para imprimir o código do mapa
            '
            rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Me._EscolaMoradaEscola & " - " & Me._EscolaCodigoPostalEscola & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(Me._EscolaTelefoneEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(Me._EscolaFaxEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(Me._EscolaEmailEscola) & "'"
            '
            If Me._ImpExcel = True Then
                StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel)
                Return StreamPDF1
            End If
            StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using
        Return StreamPDF1
    End Function

    ''' <summary>
    ''' Summary report of allowances and deductions, passed through without changes. Returns Nothing
    ''' for an empty table, so the caller skips it.
    ''' </summary>
    Private Function ImprimeAbonosDescontosFolha(ByVal DT As DataTable) As IO.Stream
        If DT.Rows.Count = 0 Then
            Return Nothing
        End If
        Dim StreamPDF1 As System.IO.Stream = Nothing
        Using rpt As New PE026_FV_IntercalarSintese
            rpt.Database.Tables(0).SetDataSource(DT)
            If Me._ImpExcel = True Then
                StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel)
                Return StreamPDF1
            End If
            StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using
        Return StreamPDF1
    End Function

    ''' <summary>
    ''' Prints deductions in at most two reports of ten entity columns each. The key dictionary maps
    ''' entity ids to labels, and the value holds columns EntidadeDescontos1 to 20.
    ''' </summary>
    Private Function ImprimeDescontosFolha(ByVal DDescontos As Dictionary(Of Dictionary(Of Integer, String), DataTable)) As List(Of IO.Stream)
        Dim ListaPDF_Descontos As New List(Of IO.Stream)
        Dim ListaDescontos As New Dictionary(Of Integer, String)
        Dim DTDescontos As New DataTable

        ' Only the last entry is kept, so a dictionary with one entry is expected. An empty
        ' dictionary leaves a new table with no rows and returns an empty list.
        For Each L In DDescontos.Keys
            ListaDescontos = L
            DTDescontos = DDescontos.Item(L)
        Next

        If DTDescontos.Rows.Count = 0 Then
            Return ListaPDF_Descontos
        End If

        Dim ListaDescontos1 As New Dictionary(Of Integer, String)
        Dim DTDescontos1 As DataTable = DTDescontos.Copy
        ' C1 stops the loop at 11, so the first report is labelled with the first ten names in
        ' enumeration order.
        Dim C1 = 1
        For Each IDDescontos In ListaDescontos.Keys
            If C1 = 11 Then Exit For
            ListaDescontos1.Add(IDDescontos, ListaDescontos.Item(IDDescontos))
            C1 += 1
        Next
        ' The first part is always produced when the table has rows. Rows that are all zero are
        ' removed only from the second part.
        Dim DiFi As IO.Stream = ImprimeDescontos_Parcial(DTDescontos1, ListaDescontos1)
        If DiFi IsNot Nothing Then
            ListaPDF_Descontos.Add(DiFi)
        End If

        Dim ListaDescontos2 As New Dictionary(Of Integer, String)
        Dim DTDescontos2 As DataTable = DTDescontos.Copy
        Dim C2 = 1
        ' DataColumnCollection.Remove throws when a column is missing, so this requires all of
        ' EntidadeDescontos1 to 20 to exist.
        DTDescontos2.Columns.Remove("EntidadeDescontos1")
        DTDescontos2.Columns.Remove("EntidadeDescontos2")
        DTDescontos2.Columns.Remove("EntidadeDescontos3")
        DTDescontos2.Columns.Remove("EntidadeDescontos4")
        DTDescontos2.Columns.Remove("EntidadeDescontos5")
        DTDescontos2.Columns.Remove("EntidadeDescontos6")
        DTDescontos2.Columns.Remove("EntidadeDescontos7")
        DTDescontos2.Columns.Remove("EntidadeDescontos8")
        DTDescontos2.Columns.Remove("EntidadeDescontos9")
        DTDescontos2.Columns.Remove("EntidadeDescontos10")
        DTDescontos2.AcceptChanges()
        ' Renaming columns 11 to 20 as 1 to 10 lets the same report layout print the second group
        ' of entities.
        DTDescontos2.Columns("EntidadeDescontos11").ColumnName = "EntidadeDescontos1"
        DTDescontos2.Columns("EntidadeDescontos12").ColumnName = "EntidadeDescontos2"
        DTDescontos2.Columns("EntidadeDescontos13").ColumnName = "EntidadeDescontos3"
        DTDescontos2.Columns("EntidadeDescontos14").ColumnName = "EntidadeDescontos4"
        DTDescontos2.Columns("EntidadeDescontos15").ColumnName = "EntidadeDescontos5"
        DTDescontos2.Columns("EntidadeDescontos16").ColumnName = "EntidadeDescontos6"
        DTDescontos2.Columns("EntidadeDescontos17").ColumnName = "EntidadeDescontos7"
        DTDescontos2.Columns("EntidadeDescontos18").ColumnName = "EntidadeDescontos8"
        DTDescontos2.Columns("EntidadeDescontos19").ColumnName = "EntidadeDescontos9"
        DTDescontos2.Columns("EntidadeDescontos20").ColumnName = "EntidadeDescontos10"
        DTDescontos2.AcceptChanges()
        ' verifica se existem linhas todas a ZERO
        Dim ListaEliminar As New List(Of DataRow)
        ' Rows whose ten remaining entity values are all zero are dropped. Such a row had its
        ' amounts only in the first ten entities.
        For Each row1 As DataRow In DTDescontos2.Rows
            If CDbl(row1.Item("EntidadeDescontos1")) = 0 And
                CDbl(row1.Item("EntidadeDescontos2")) = 0 And
                    CDbl(row1.Item("EntidadeDescontos3")) = 0 And
                        CDbl(row1.Item("EntidadeDescontos4")) = 0 And
                            CDbl(row1.Item("EntidadeDescontos5")) = 0 And
                                CDbl(row1.Item("EntidadeDescontos6")) = 0 And
                                    CDbl(row1.Item("EntidadeDescontos7")) = 0 And
                                        CDbl(row1.Item("EntidadeDescontos8")) = 0 And
                                            CDbl(row1.Item("EntidadeDescontos9")) = 0 And
                                                CDbl(row1.Item("EntidadeDescontos10")) = 0 Then
                ListaEliminar.Add(row1)
            End If
        Next
        ' Rows are collected first and removed afterwards, because removing from Rows while
        ' enumerating it would break the loop.
        For i As Integer = 0 To ListaEliminar.Count - 1
            DTDescontos2.Rows.Remove(ListaEliminar(i))
        Next
        DTDescontos2.AcceptChanges()
        ' With no non-zero rows left, only the first part is returned.
        If DTDescontos2.Rows.Count = 0 Then
            Return ListaPDF_Descontos
        End If
        ' converte as Colunas para ficarem das 1ª 10
        For Each IDDescontos2 In ListaDescontos.Keys
            ' The first ten keys are skipped and the rest become the second part's labels. For
            ' example, 14 entities fill EntidadeDesconto1 to 4.
            If C2 <= 10 Then C2 += 1 : Continue For
            ListaDescontos2.Add(IDDescontos2, ListaDescontos.Item(IDDescontos2))
        Next
        Dim DiFi2 As IO.Stream = ImprimeDescontos_Parcial(DTDescontos2, ListaDescontos2)
        If DiFi2 IsNot Nothing Then
            ListaPDF_Descontos.Add(DiFi2)
        End If

        Return ListaPDF_Descontos
    End Function

    Private Function ImprimeDescontos_Parcial(ByVal DT As DataTable, ByVal ListaDescontos As Dictionary(Of Integer, String)) As IO.Stream
        Dim StreamPDF1 As IO.Stream = Nothing
        Using rpt As New PE025_FV_IntercalarDescontos
            rpt.Database.Tables(0).SetDataSource(DT)
            Dim c1 As Integer = 1
            For Each IDDescontos In ListaDescontos.Keys
                ' Labels go into formula fields EntidadeDesconto1, 2, … in enumeration order,
                ' matching the numbered data columns.
                rpt.DataDefinition.FormulaFields("EntidadeDesconto" & c1).Text = "'" & ListaDescontos.Item(IDDescontos) & "'"
                c1 = c1 + 1
            Next
            If Me._ImpExcel = True Then
                StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel)
            Else
                StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If
        End Using
        Return StreamPDF1
    End Function

    ''' <summary>
    ''' Produces one allowance report for each dictionary entry whose table has rows. Each entry's
    ''' keys supply the column labels.
    ''' </summary>
    Private Function ImprimeAbonosFolha(ByVal DAbonos As Dictionary(Of Dictionary(Of Integer, String), DataTable)) As List(Of IO.Stream)
        Dim ListaPDF_Abonos As New List(Of IO.Stream)
        '
        Dim ListaAbonos As New Dictionary(Of Integer, String)
        Dim DTAbonos As New DataTable
        For Each L In DAbonos.Keys
            ListaAbonos = L
            DTAbonos = DAbonos.Item(L)
            If DTAbonos.Rows.Count = 0 Then Continue For
            '
            Dim StreamPDF1 As System.IO.Stream = Nothing
            Using rpt As New PE025_FV_IntercalarAbonos
                rpt.Database.Tables(0).SetDataSource(DTAbonos)
                Dim c1 As Integer = 1
                For Each IDAbono In ListaAbonos.Keys
                    ' The allowance layout reuses the EntidadeDesconto formula names for its
                    ' column labels.
                    rpt.DataDefinition.FormulaFields("EntidadeDesconto" & c1).Text = "'" & ListaAbonos.Item(IDAbono) & "'"
                    c1 = c1 + 1
                Next
                ' Reset for each entry, so a stream from the previous entry is never added twice.
                StreamPDF1 = Nothing
                If Me._ImpExcel = True Then
                    StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel)
                Else
                    StreamPDF1 = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
                End If
                If StreamPDF1 IsNot Nothing Then
                    ListaPDF_Abonos.Add(StreamPDF1)
                End If
            End Using
        Next
        Return ListaPDF_Abonos
    End Function

End Class
