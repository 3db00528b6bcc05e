' Builds monthly pay receipts as PDF files, either for the employees picked in a dialog or for a
' single employee through a public call. When the button is clicked, the code works out the year
' and month, then opens the employee picker. The picker's PodeImprimir event stores the chosen
' options in fields and starts a background task. That task fetches receipt tables from the
' services for each employee and month and renders each table. Crystal output streams go into
' _ListaPDF, and Telerik pages go into _ListaTelerik. When the task ends, MostraResultados merges
' and sends whichever list has content. All rendering methods read the school header and option
' fields, so those fields must be set before any table is rendered.
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarMais.Core
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Web
Imports InovarMais.Core.Shared
Imports i9.API
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Reporting.Extensions
Imports InovarMais.Core.Extensions.Images
Imports InovarMais.Core.Extensions.Web
Imports System.Drawing
Imports System.Web.UI

Public Class PE30
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton
    Dim _send As Boolean = True
    ''' <summary>
    ''' Used to resolve the active year and month when none is selected, and to turn a month number
    ''' into its printed name.
    ''' </summary>
    Dim ServicoUtilVenc As New UtilVencimentosService
    ''' <summary>
    ''' Zero means no year was selected; cmdReport_Click then replaces it with the active year from
    ''' the service.
    ''' </summary>
    Dim _Ano As Integer = 0
    ''' <summary>
    ''' Zero means no month was selected. In the private GeraMapa a zero month means every month
    ''' listed by the service for the year.
    ''' </summary>
    Dim _Mes As Integer = 0
    Dim _IDEscola As Integer = 0
    ''' <summary>
    ''' School header text. It is copied into the Crystal header subreports 0 and 1 and into the
    ''' Telerik data object, so it must be filled before rendering.
    ''' </summary>
    Dim _NomeImpressaoEscola As String = ""
    Dim _MoradaEscola As String = ""
    Dim _CodPostalEscola As String = ""
    Dim _TelefoneEscola As String = ""
    Dim _FaxEscola As String = ""
    Dim _EmailEscola As String = ""
    Dim _NifEscola As String = ""
    ''' <summary>
    ''' Logo table bound as the data source of the Crystal header subreports; the Telerik path uses
    ''' _LogotipoEscola instead.
    ''' </summary>
    Dim _Logotipos As New DataTable
    Dim _MesTexto As String = ""

    ''' <summary>
    ''' The Boolean is passed as Docente to the renderers; when it is False, they print the label
    ''' "Nível" in place of the index label.
    ''' </summary>
    Dim _ListaFuncs As New Dictionary(Of Integer, Boolean) 'funcionario e se e docente
    ''' <summary>
    ''' Crystal PDF streams collected by the private GeraMapa on the background task and merged into
    ''' one file by MostraResultados.
    ''' </summary>
    Dim _ListaPDF As New List(Of IO.Stream)
    Dim _FonteFinanc As Integer = 0
    ''' <summary>
    ''' Written by the background task and read when the task completes; any non-blank text makes
    ''' MostraResultados show it and send nothing.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Together with _ReciboVencimentoDetalhado and _Angola, this flag decides which service method
    ''' supplies the tables and which renderer handles them.
    ''' </summary>
    Dim _SFNSeparado As Boolean = False
    Dim _EscolaMultiMoeda As Boolean = False
    ''' <summary>
    ''' Only loaded for multi-currency schools; it is printed in parentheses in the TaxaCambio
    ''' formula field.
    ''' </summary>
    Dim _TaxaCambioMultiMoeda As Double = 0
    Dim _EscolaMultiMoedaSiglaMoeda As String = ""
    Dim _ReciboVencimentoDetalhado As Boolean = False
    ''' <summary>
    ''' When True, the funding source from the row's FF column is appended to the printed month, for
    ''' example "Março" with FF 2 prints "Março (2)".
    ''' </summary>
    Dim _ImprimirComFF As Boolean = False
    Dim _Angola As Boolean = False
    Dim _LogotipoEscola As Image = Nothing

    ''' <summary>
    ''' Receives one page per table rendered by ImprimeMapa_Telerik; it is turned into a PDF only
    ''' when no Crystal streams were produced.
    ''' </summary>
    Dim _ListaTelerik As New Telerik.Reporting.ReportBook

#Region "Propriedades"
    ''' <summary>
    ''' Reuses the button's tooltip as the report's long name, so the two cannot drift apart.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property
    Public ReadOnly Property SensivelRGPD() As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
#End Region

#Region "IAmReportButton"
    ''' <summary>
    ''' Triggers the same click path, so external callers also go through the employee dialog
    ''' instead of printing directly.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub
#End Region

    ''' <summary>
    ''' Resolves the school, year and month from the helpers, with zero values falling back to the
    ''' active ones. It then shows the picker with the last chosen employee preselected. Nothing is
    ''' printed here; printing starts only when the dialog raises PodeImprimir.
    ''' </summary>
    Private Sub cmdReport_Click(sender As System.Object, e As System.EventArgs) Handles cmdReport.Click
        _IDEscola = UserHelper.IDDaEscola
        _Ano = ReportingHelper.Reporting_Vencimento_AnoSeleccionado
        _Mes = ReportingHelper.Reporting_Vencimento_MesSeleccionado
        _EscolaMultiMoeda = UserHelper.EscolaMultiMoeda
        _EscolaMultiMoedaSiglaMoeda = UserHelper.EscolaMultiMoedaSiglaMoeda
        _Angola = UserHelper.EscolaPortuguesaAngola
        If _Ano = 0 Then
            _Ano = ServicoUtilVenc.DaAnoActivoVencimento(_IDEscola)
        End If
        If _Mes = 0 Then
            _Mes = ServicoUtilVenc.DaMesActivoVencimento(_IDEscola)
        End If

        Dim F As New EscolherFuncionariosVenc With {.idFuncionario = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc}

        ' The handler must be attached before ShowDialog, because the dialog raises the event
        ' while it is still open.
        AddHandler F.PodeImprimir, AddressOf VerificaImpressaoMapa

        F.PopulateForm(_Ano, _Mes)
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Callback from the picker carrying the selected employees, the funding source, the period and
    ''' the layout options. The year and month it receives override the ones set in cmdReport_Click.
    ''' It refreshes the school header from UserHelper and then starts the background generation.
    ''' </summary>
    Private Sub VerificaImpressaoMapa(ByVal LFuncs As Dictionary(Of Integer, Boolean), ByVal FF As Integer, ByVal Ano As Integer, ByVal Mes As Integer, ByVal SFNSeparado As Boolean, ByVal ReciboVencimentoDetalhado As Boolean, ByVal ImprimirComFF As Boolean)

        _NomeImpressaoEscola = UserHelper.EscolaCodigoEscolaMISI & " - " & UserHelper.EscolaNomeEscolaImpressao
        _MoradaEscola = UserHelper.EscolaMoradaEscola
        _CodPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _TelefoneEscola = UserHelper.EscolaTelefoneEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EmailEscola = UserHelper.EscolaEmailEscola
        _NifEscola = UserHelper.EscolaNIFEscola
        _Logotipos = UserHelper.LogotiposRelatoriosDataTable

        _ListaFuncs = LFuncs
        ' Fresh collections on every run, so streams or pages from an earlier print are not sent
        ' again.
        _ListaPDF = New List(Of IO.Stream)
        _ListaTelerik = New Telerik.Reporting.ReportBook
        _FonteFinanc = FF
        _Ano = Ano
        _Mes = Mes
        _SFNSeparado = SFNSeparado
        _ReciboVencimentoDetalhado = ReciboVencimentoDetalhado
        _ImprimirComFF = ImprimirComFF
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage

        ' For single-currency schools the exchange rate is not reloaded and keeps its previous
        ' value, which starts at 0.
        If UserHelper.EscolaMultiMoeda Then
            _TaxaCambioMultiMoeda = New InovarServices.Pessoal.VencimentoMultiMoedaService().GetTaxaCambioMultiMoeda(UserHelper.IDDaEscola, Ano, Mes)
        End If

        _MesTexto = ServicoUtilVenc.DaNomeMesVencimento(_Mes, False, False)

        AbreProgressBar()

    End Sub

    ''' <summary>
    ''' Clears any earlier error, then runs PreparaRelatorio as the work step and MostraResultados
    ''' as the completion step through the base class's async task.
    ''' </summary>
    Private Sub AbreProgressBar()
        _ErroBarraProgresso = ""
        StartAsyncTask(New System.Action(AddressOf PreparaRelatorio), New System.Action(AddressOf MostraResultados), 300, "", Nothing)
    End Sub

    ''' <summary>
    ''' Runs on the async task. Exceptions are turned into text in _ErroBarraProgresso instead of
    ''' being rethrown, so the completion step can report them.
    ''' </summary>
    Private Sub PreparaRelatorio()
        Try
            GeraMapa(_ListaFuncs)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' In Finally so the task is marked finished even after an exception; otherwise
            ' MostraResultados would never run.
            SetAsyncTaskAsFinished()

        End Try
    End Sub

    ''' <summary>
    ''' Runs after the background task finishes. It shows any captured error first, then sends one
    ''' merged PDF named ReciboVencimento.pdf, or tells the user there is nothing to print.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Crystal streams take precedence: when both lists hold output, only the merged Crystal
        ' PDFs are sent and the Telerik pages are not.
        If _ListaPDF.Count > 0 Then
            SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), "ReciboVencimento.pdf", DownloadContentType.PDF)
        ElseIf _ListaTelerik IsNot Nothing AndAlso _ListaTelerik.ReportSources.Count > 0 Then
            SendFile(_ListaTelerik.ToPDF(), "ReciboVencimento.pdf", DownloadContentType.PDF)
        Else
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Works in two phases. First it collects every receipt table per employee key, across all
    ''' requested months. Then it renders each table and keeps the non-Nothing Crystal streams in
    ''' _ListaPDF. Telerik-rendered tables add pages to _ListaTelerik instead.
    ''' </summary>
    Private Sub GeraMapa(ByVal ListaF As Dictionary(Of Integer, Boolean))

        Dim Servico As New InovarServices.Pessoal.ImpressoesService
        Dim ServicoNew As New InovarServices.Pessoal.ImpressoesServiceNew

        Dim ServicoImpAngola As New InovarServices.Pessoal.ImpressoesAngolaService


        Dim ListadeTabelas As New Dictionary(Of Integer, List(Of DataTable)) 'PKpessoal,lista de tabelas
        ' Months to fetch and their printed names. By default there is one entry for _Mes; for
        ' example, _Mes = 3 gives LimMes {3} and one service call per employee.
        Dim LimMes As New List(Of Integer) From {_Mes}
        Dim LDicMesTexto As New Dictionary(Of Integer, String)

        Dim mTexto As String = New InovarServices.Pessoal.UtilVencimentosService().DaNomeMesVencimento(_Mes, False, False)
        LDicMesTexto.Add(_Mes, mTexto)

        ' With _Mes = 0, the entry added above is discarded. The service's month dictionary
        ' supplies both the list of months and each month's name.
        If _Mes = 0 Then
            LDicMesTexto = New InovarServices.Pessoal.UtilVencimentosService().DaListaMesesParaFazerVencimento(_IDEscola, _Ano)
            LimMes = LDicMesTexto.Keys.ToList
        End If

        ' Branch precedence is Angola, then separate SFN, then detailed, then standard, so Angola
        ' wins even if other flags are set. Each employee's list grows in month order. For
        ' example, 2 employees and months {1,2}, with the standard service returning one table per
        ' call, give 2 tables each and 4 renders.
        For Each F In ListaF.Keys
            For Each KeyMes In LimMes
                If _Angola Then
                    If Not ListadeTabelas.ContainsKey(F) Then
                        ListadeTabelas.Add(F, New List(Of DataTable))
                    End If
                    ' The Angola service returns a single table, so it is wrapped in a one-item
                    ' list to match the other services, which return lists.
                    ListadeTabelas(F).AddRange(New List(Of DataTable) From {ServicoImpAngola.ImprimirMapa030_Angola(_IDEscola, _Ano, KeyMes, F, _FonteFinanc, LDicMesTexto(KeyMes))})

                ElseIf _SFNSeparado Then
                    If Not ListadeTabelas.ContainsKey(F) Then
                        ListadeTabelas.Add(F, New List(Of DataTable))
                    End If
                    ListadeTabelas(F).AddRange(Servico.ImprimirMapa030ComSeparacaoSFN(_IDEscola, _Ano, KeyMes, F, _FonteFinanc, _EscolaMultiMoeda, LDicMesTexto(KeyMes)))

                ElseIf _ReciboVencimentoDetalhado Then
                    If Not ListadeTabelas.ContainsKey(F) Then
                        ListadeTabelas.Add(F, New List(Of DataTable))
                    End If
                    ListadeTabelas(F).AddRange(ServicoNew.ImprimirMapa030_Detalhado(_IDEscola, _Ano, KeyMes, F, _FonteFinanc, _EscolaMultiMoeda, LDicMesTexto(KeyMes)))
                Else
                    If Not ListadeTabelas.ContainsKey(F) Then
                        ListadeTabelas.Add(F, New List(Of DataTable))
                    End If
                    ListadeTabelas(F).AddRange(Servico.ImprimirMapa030(_IDEscola, _Ano, KeyMes, F, _FonteFinanc, _EscolaMultiMoeda, LDicMesTexto(KeyMes)))
                End If
            Next
        Next

        ' Each key came from ListaF, which is _ListaFuncs, so the teacher-flag lookup
        ' _ListaFuncs(PK) always finds the key.
        For Each PK In ListadeTabelas.Keys
            Dim TabelasDoPK As List(Of DataTable) = ListadeTabelas(PK)
            For i As Integer = 0 To TabelasDoPK.Count - 1
                Dim miRecibo As System.IO.Stream = Nothing
                If _Angola Then
                    miRecibo = ImprimeMapa_Angola(TabelasDoPK(i))

                ElseIf i = ListadeTabelas.Count - 1 OrElse _ReciboVencimentoDetalhado Then
                    miRecibo = ImprimeMapa(TabelasDoPK(i), Nothing, "", _ListaFuncs(PK))
                Else
                    miRecibo = ImprimeMapa(TabelasDoPK(i), Nothing, "", _ListaFuncs(PK))
                End If
                ' Empty tables and Telerik-rendered tables return Nothing, so only real Crystal
                ' PDFs are queued.
                If miRecibo IsNot Nothing Then
                    _ListaPDF.Add(miRecibo)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Synchronous single-employee version that is public and takes all school data as parameters
    ''' instead of reading UserHelper, so it works without the dialog. The funding source is always
    ''' passed to the services as 0. With DevolveStream True it returns the merged PDF bytes;
    ''' otherwise it sends the file and returns Nothing. It also returns Nothing when there is no
    ''' data.
    ''' </summary>
    Public Function GeraMapa(ByVal IDEscola As Integer, ByVal PKPessoal As Integer, ByVal Ano As Integer, ByVal Mes As Integer, ByVal MesTexto As String, ByVal EscolaNomeEscolaImpressao As String, ByVal MoradaEscola As String, ByVal CodPostalEscola As String, ByVal TelefoneEscola As String, ByVal FaxEscola As String, ByVal EmailEscola As String, ByVal NIFEscola As String, ByVal Logotipos As DataTable, ByVal DevolveStream As Boolean, ByVal SFNSeparado As Boolean, ByVal EscolaMultiMoeda As Boolean, ByVal ReciboDetalhe As Boolean, ByVal ImprimirComFF As Boolean, ByVal CodigoEscolaMISI As String, ByVal Angola As Boolean, ByVal Docente As Boolean, ByVal LogotipoEscola As Image) As Byte()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        _Ano = Ano
        _Mes = Mes
        _MesTexto = MesTexto
        _IDEscola = IDEscola
        _NomeImpressaoEscola = CodigoEscolaMISI & " - " & EscolaNomeEscolaImpressao
        _MoradaEscola = MoradaEscola
        _CodPostalEscola = CodPostalEscola
        _TelefoneEscola = TelefoneEscola
        _FaxEscola = FaxEscola
        _EmailEscola = EmailEscola
        _Logotipos = Logotipos
        _NifEscola = NIFEscola
        _EscolaMultiMoeda = EscolaMultiMoeda
        _ReciboVencimentoDetalhado = ReciboDetalhe
        _ImprimirComFF = ImprimirComFF
        ' _SFNSeparado and _EscolaMultiMoedaSiglaMoeda are not assigned here. The SFNSeparado
        ' parameter is used directly, and the currency sign printed is whatever cmdReport_Click
        ' last stored.
        _Angola = Angola
        _LogotipoEscola = LogotipoEscola

        If EscolaMultiMoeda Then
            _TaxaCambioMultiMoeda = New InovarServices.Pessoal.VencimentoMultiMoedaService().GetTaxaCambioMultiMoeda(IDEscola, Ano, Mes)
        End If

        Dim Servico As New InovarServices.Pessoal.ImpressoesService
        Dim ServicoNew As New InovarServices.Pessoal.ImpressoesServiceNew
        Dim ServicoImpAngola As New InovarServices.Pessoal.ImpressoesAngolaService

        Dim ListadeTabelas As New List(Of DataTable)
        ' Local stream list, so this call does not touch _ListaPDF. The new ReportBook drops
        ' Telerik pages from earlier runs.
        Dim Listastreams As New List(Of IO.Stream)
        _ListaTelerik = New Telerik.Reporting.ReportBook

        If _Angola Then
            Dim DT As DataTable = ServicoImpAngola.ImprimirMapa030_Angola(_IDEscola, _Ano, _Mes, PKPessoal, 0, _MesTexto)
            Dim miRecibo = ImprimeMapa_Angola(DT)
            If miRecibo IsNot Nothing Then
                Listastreams.Add(miRecibo)
            End If
        Else
            If SFNSeparado Then
                ListadeTabelas = Servico.ImprimirMapa030ComSeparacaoSFN(_IDEscola, _Ano, _Mes, PKPessoal, 0, _EscolaMultiMoeda, _MesTexto)
            ElseIf _ReciboVencimentoDetalhado Then
                ListadeTabelas = ServicoNew.ImprimirMapa030_Detalhado(_IDEscola, _Ano, Mes, PKPessoal, 0, _EscolaMultiMoeda, _MesTexto)
            Else
                ListadeTabelas = Servico.ImprimirMapa030(_IDEscola, _Ano, _Mes, PKPessoal, 0, _EscolaMultiMoeda, _MesTexto)
            End If

            For i = 0 To ListadeTabelas.Count - 1
                Dim miRecibo As System.IO.Stream = Nothing
                If i = ListadeTabelas.Count - 1 OrElse _ReciboVencimentoDetalhado Then
                    miRecibo = ImprimeMapa(ListadeTabelas(i), Nothing, "", Docente)
                Else
                    miRecibo = ImprimeMapa(ListadeTabelas(i), Nothing, "", Docente)
                End If
                If miRecibo IsNot Nothing Then
                    Listastreams.Add(miRecibo)
                End If
            Next

        End If

        ' Same precedence as MostraResultados: merged Crystal streams first, then the Telerik
        ' book.
        If Listastreams.Count > 0 Then
            If DevolveStream Then
                Return Utils.JuntarVariosPDFsNumSo(Me, Listastreams)
            Else
                SendFile(Utils.JuntarVariosPDFsNumSo(Me, Listastreams), "ReciboVencimento.pdf", DownloadContentType.PDF)
            End If

        ElseIf _ListaTelerik IsNot Nothing AndAlso _ListaTelerik.ReportSources.Count > 0 Then
            If DevolveStream Then
                Return _ListaTelerik.ToPDF()
            Else
                SendFile(_ListaTelerik.ToPDF(), "ReciboVencimento.pdf", DownloadContentType.PDF)
            End If

        Else
            ' When the caller asked for bytes, an empty result is silent and the caller receives
            ' Nothing.
            If Not DevolveStream Then
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            End If

        End If
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        Return Nothing
    End Function

    ''' <summary>
    ''' Routes one receipt table. Detailed receipts go to ImprimeMapa_Detalhe. Single-currency
    ''' periods for which checkIRSAposJunho2023 is true go to the Telerik book and return Nothing.
    ''' Everything else is rendered by Crystal into a PDF stream. DT2 optionally supplies a second
    ''' receipt in subreport 2; the callers in this class pass Nothing.
    ''' </summary>
    Private Function ImprimeMapa(ByVal DT1 As DataTable, ByVal DT2 As DataTable, ByVal ObservacoesGeraisVencimento As String, ByVal Docente As Boolean) As IO.Stream

        If _ReciboVencimentoDetalhado Then
            Return ImprimeMapa_Detalhe(DT1, ObservacoesGeraisVencimento, Docente)
        ElseIf Not _EscolaMultiMoeda AndAlso UtilVencimentosService.checkIRSAposJunho2023(_Ano, _Mes) Then
            ImprimeMapa_Telerik(DT1, ObservacoesGeraisVencimento, Docente)
            Return Nothing
        End If

        Dim PdfRecibo As System.IO.Stream = Nothing

        Dim ExisteRecibo2 As Boolean = DT2 IsNot Nothing
        Dim NomeF2 As String = ""
        Dim NIFF2 As String = ""
        Dim IndiceF2 As String = ""
        Dim VbaseF2 As String = ""
        Dim TotalReceberF2 As String = ""
        Dim ObsF2 As String = ""
        Dim ProcessoF2 As String = ""
        Dim HorarioF2 As String = ""
        Dim VencimentoF2 As String = ""
        Dim CategoriaF2 As String = ""
        Dim NIBF2 As String = ""
        Dim SituacaoFiscalF2 As String = ""
        Dim TxIRSF2 As String = ""
        Dim TotalReceberFMultiMoeda As String = ""
        Dim TotalReceberFMultiMoeda_MT As String = ""

        Dim imprimirIndiceOuNivel As String = ""
        ' An empty table yields Nothing, which callers treat as no receipt.
        If DT1.Rows.Count = 0 Then
            Return PdfRecibo
        Else

            ' Header fields come from the first row only, while the whole table is bound below as
            ' the report's data source for the line details.
            Dim mesF1 As String = DT1.Rows(0)("MesTexto")
            If _ImprimirComFF Then mesF1 = mesF1 & " (" & CStr(DT1.Rows(0)("FF")) & ")"

            Dim oRpt As ReportDocument
            If _EscolaMultiMoeda Then
                oRpt = New PE030_Recibo_Vencimento_Mensal_MultiMoeda
            ElseIf UtilVencimentosService.checkIRSAposJunho2023(_Ano, _Mes) Then
                If Not Docente Then
                    imprimirIndiceOuNivel = "Nível"
                End If
                oRpt = New PE030_Recibo_Vencimento_Mensal_V2
            Else
                oRpt = New PE030_Recibo_Vencimento_Mensal
            End If

            ' The report is disposed after export; the returned stream is separate from it.
            Using oRpt

                ' Formula field text is a Crystal formula, so string values are wrapped in single
                ' quotes, and free text is passed through Utils.FazTexto before quoting. Subreport
                ' 0 and subreport 1 each receive the same school header.
                oRpt.Subreports(0).Database.Tables(0).SetDataSource(_Logotipos)
                oRpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"
                oRpt.Subreports(0).DataDefinition.FormulaFields("NIFEscola").Text = "'(NIF: " & _NifEscola & ")'"
                oRpt.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola & " - " & _CodPostalEscola) & "'"

                oRpt.Database.Tables(0).SetDataSource(DT1)
                oRpt.DataDefinition.FormulaFields("Ano").Text = "'" & _Ano & "'"
                oRpt.DataDefinition.FormulaFields("Mes").Text = "'" & mesF1 & "'"
                oRpt.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Nome")) & "'"
                oRpt.DataDefinition.FormulaFields("NIF").Text = "'" & CStr(DT1.Rows(0)("NIF")) & "'"
                oRpt.DataDefinition.FormulaFields("Indice").Text = "'" & CStr(DT1.Rows(0)("Indice")) & "'"
                If imprimirIndiceOuNivel <> "" Then
                    oRpt.DataDefinition.FormulaFields("LBIndiceOuNivel").Text = "'" & imprimirIndiceOuNivel & "'"
                End If
                ' The euro sign is appended to the value as plain text; the value itself is not
                ' formatted here.
                oRpt.DataDefinition.FormulaFields("VencimentoBase").Text = "'" & CStr(DT1.Rows(0)("VencimentoBase")) & "€'"
                ' Multi-currency totals come from the service by receipt and employee key. Item1
                ' is printed with the euro sign and Item2 with the school's currency sign, and the
                ' exchange rate appears in parentheses.
                If _EscolaMultiMoeda Then
                    Dim PKVenc As Integer = CInt(DT1.Rows(0)("PKVencimento"))
                    Dim PKFunc As Integer = CInt(DT1.Rows(0)("PKPessoal"))
                    Dim ValorMoedaNacional As Tuple(Of Double, Double) = New InovarServices.Pessoal.VencimentoMultiMoedaService().GetValoresReceberDoVencimento(PKVenc, PKFunc)
                    oRpt.DataDefinition.FormulaFields("TotalReceber").Text = "'" & Utils.FormatarTexto2CasaDecimais(ValorMoedaNacional.Item1) & "€'"
                    oRpt.DataDefinition.FormulaFields("TaxaCambio").Text = "'(" & Utils.FormatarTexto2CasaDecimais(_TaxaCambioMultiMoeda) & "€)'"
                    oRpt.DataDefinition.FormulaFields("TotalReceberMT").Text = "'" & Utils.FormatarTexto2CasaDecimais(ValorMoedaNacional.Item2) & _EscolaMultiMoedaSiglaMoeda & "'"
                Else
                    oRpt.DataDefinition.FormulaFields("TotalReceber").Text = "'" & CStr(DT1.Rows(0)("TotalReceber")) & "€'"
                End If
                ' General observations are prepended with a line break only when they are not
                ' blank; otherwise only the row's own observations print.
                oRpt.DataDefinition.FormulaFields("Observacoes").Text = "'" & Utils.FazTexto(If(Trim(ObservacoesGeraisVencimento) <> "", ObservacoesGeraisVencimento & vbCrLf, "") & CStr(DT1.Rows(0)("Observacoes"))) & "'"
                oRpt.DataDefinition.FormulaFields("Processo").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Processo")) & "'"
                oRpt.DataDefinition.FormulaFields("Vencimento").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Vencimento")) & "€'"
                oRpt.DataDefinition.FormulaFields("Horario").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Horario")) & "'"
                oRpt.DataDefinition.FormulaFields("CategoriaProfissional").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Categoria")) & "'"
                oRpt.DataDefinition.FormulaFields("NIB").Text = "'" & Utils.FazTexto(DT1.Rows(0)("NIB")) & "'"
                ' Concatenating a Boolean with "" gives the unquoted text True or False, which
                ' Crystal reads as a Boolean literal.
                oRpt.DataDefinition.FormulaFields("MostraRecibo2").Text = ExisteRecibo2 & ""
                oRpt.DataDefinition.FormulaFields("SituacaoFiscal").Text = "'" & CStr(DT1.Rows(0)("SituacaoFiscal")) & "'"
                oRpt.DataDefinition.FormulaFields("TxIRS").Text = "'" & CStr(DT1.Rows(0)("TxIRS")) & "'"

                ' Second receipt: its first row fills subreport 2 with the same set of fields as
                ' the main receipt, reusing mesF1 for its own month text.
                If DT2 IsNot Nothing Then

                    oRpt.Subreports(2).Database.Tables(0).SetDataSource(DT2)
                    NomeF2 = DT2.Rows(0)("Nome")
                    NIFF2 = DT2.Rows(0)("NIF")
                    IndiceF2 = DT2.Rows(0)("Indice")
                    VbaseF2 = DT2.Rows(0)("VencimentoBase")
                    TotalReceberF2 = DT2.Rows(0)("TotalReceber")
                    mesF1 = DT2.Rows(0)("MesTexto")
                    If _ImprimirComFF Then mesF1 = mesF1 & " (" & CStr(DT2.Rows(0)("FF")) & ")"

                    If _EscolaMultiMoeda Then
                        Dim PKVenc As Integer = CInt(DT2.Rows(0)("PKVencimento"))
                        Dim PKFunc As Integer = CInt(DT2.Rows(0)("PKPessoal"))
                        Dim ValorMoedaNacional As Tuple(Of Double, Double) = New InovarServices.Pessoal.VencimentoMultiMoedaService().GetValoresReceberDoVencimento(PKVenc, PKFunc)
                        TotalReceberFMultiMoeda = Utils.FormatarTexto2CasaDecimais(ValorMoedaNacional.Item1)
                        TotalReceberFMultiMoeda_MT = Utils.FormatarTexto2CasaDecimais(ValorMoedaNacional.Item2)

                    End If
                    ObsF2 = DT2.Rows(0)("Observacoes")
                    ProcessoF2 = DT2.Rows(0)("Processo")
                    VencimentoF2 = DT2.Rows(0)("Vencimento")
                    HorarioF2 = DT2.Rows(0)("Horario")
                    CategoriaF2 = DT2.Rows(0)("Categoria")
                    NIBF2 = DT2.Rows(0)("NIB")
                    SituacaoFiscalF2 = DT2.Rows(0)("SituacaoFiscal")
                    TxIRSF2 = DT2.Rows(0)("TxIRS")

                    oRpt.Subreports(2).DataDefinition.FormulaFields("Ano").Text = "'" & _Ano & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("Mes").Text = "'" & mesF1 & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(NomeF2) & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("NIF").Text = "'" & NIFF2 & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("Indice").Text = "'" & IndiceF2 & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("VencimentoBase").Text = "'" & VbaseF2 & "€'"
                    If _EscolaMultiMoeda Then
                        oRpt.Subreports(2).DataDefinition.FormulaFields("TotalReceber").Text = "'" & TotalReceberFMultiMoeda & "€'"
                        oRpt.Subreports(2).DataDefinition.FormulaFields("TaxaCambio").Text = "'(" & Utils.FormatarTexto2CasaDecimais(_TaxaCambioMultiMoeda) & "€)'"
                        oRpt.Subreports(2).DataDefinition.FormulaFields("TotalReceberMT").Text = "'" & TotalReceberFMultiMoeda_MT & _EscolaMultiMoedaSiglaMoeda & "'"
                    Else
                        oRpt.Subreports(2).DataDefinition.FormulaFields("TotalReceber").Text = "'" & TotalReceberF2 & "€'"
                    End If
                    oRpt.Subreports(2).DataDefinition.FormulaFields("Observacoes").Text = "'" & Utils.FazTexto(If(Trim(ObservacoesGeraisVencimento) <> "", ObservacoesGeraisVencimento & vbCrLf, "") & ObsF2) & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("Processo").Text = "'" & ProcessoF2 & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("Vencimento").Text = "'" & VencimentoF2 & "€'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("Horario").Text = "'" & HorarioF2 & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("CategoriaProfissional").Text = "'" & CategoriaF2 & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("NIB").Text = "'" & Utils.FazTexto(NIBF2) & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("SituacaoFiscal").Text = "'" & SituacaoFiscalF2 & "'"
                    oRpt.Subreports(2).DataDefinition.FormulaFields("TxIRS").Text = "'" & TxIRSF2 & "'"

                End If

                oRpt.Subreports(1).Database.Tables(0).SetDataSource(_Logotipos)
                oRpt.Subreports(1).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"
                oRpt.Subreports(1).DataDefinition.FormulaFields("NIFEscola").Text = "'(NIF: " & _NifEscola & ")'"
                oRpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola & " - " & _CodPostalEscola) & "'"

                ' Exports the filled report to a PDF stream, which the caller queues for merging.
                PdfRecibo = oRpt.ExportToStream(ExportFormatType.PortableDocFormat)

            End Using
        End If
        Return PdfRecibo
    End Function

    ''' <summary>
    ''' Crystal renderer for detailed receipts with one receipt per page, so MostraRecibo2 is fixed
    ''' to False. When checkIRSAposJunho2023 is true it sends the table to the Telerik book, for
    ''' multi-currency schools too, and returns Nothing.
    ''' </summary>
    Private Function ImprimeMapa_Detalhe(ByVal DT1 As DataTable, ByVal ObservacoesGeraisVencimento As String, ByVal Docente As Boolean) As IO.Stream

        If UtilVencimentosService.checkIRSAposJunho2023(_Ano, _Mes) Then
            ImprimeMapa_Telerik(DT1, ObservacoesGeraisVencimento, Docente)
            Return Nothing
        End If

        Dim PdfRecibo As System.IO.Stream = Nothing
        Dim imprimirIndiceOuNivel As String = ""

        If DT1.Rows.Count = 0 Then
            Return PdfRecibo
        Else

            Dim mesF1 As String = DT1.Rows(0)("MesTexto")
            If _ImprimirComFF Then mesF1 = mesF1 & " (" & CStr(DT1.Rows(0)("FF")) & ")"

            Dim oRpt As ReportDocument = Nothing

            If UtilVencimentosService.checkIRSAposJunho2023(_Ano, _Mes) Then
                If Not Docente Then
                    imprimirIndiceOuNivel = "Nível"
                End If
                oRpt = New PE030_Recibo_Vencimento_Mensal_Detalhe_V2
            Else
                oRpt = New PE030_Recibo_Vencimento_Mensal_Detalhe
            End If

            Using oRpt
                ' Same header binding as ImprimeMapa: the logo table and quoted school name, NIF
                ' and address go into subreports 0 and 1.
                oRpt.Subreports(0).Database.Tables(0).SetDataSource(_Logotipos)
                oRpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"
                oRpt.Subreports(0).DataDefinition.FormulaFields("NIFEscola").Text = "'(NIF: " & _NifEscola & ")'"
                oRpt.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola & " - " & _CodPostalEscola) & "'"

                oRpt.Database.Tables(0).SetDataSource(DT1)
                oRpt.DataDefinition.FormulaFields("Ano").Text = "'" & _Ano & "'"
                oRpt.DataDefinition.FormulaFields("Mes").Text = "'" & mesF1 & "'"
                oRpt.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Nome")) & "'"
                oRpt.DataDefinition.FormulaFields("NIF").Text = "'" & CStr(DT1.Rows(0)("NIF")) & "'"
                oRpt.DataDefinition.FormulaFields("Indice").Text = "'" & CStr(DT1.Rows(0)("Indice")) & "'"
                If imprimirIndiceOuNivel <> "" Then
                    oRpt.DataDefinition.FormulaFields("LBIndiceOuNivel").Text = "'" & imprimirIndiceOuNivel & "'"
                End If
                oRpt.DataDefinition.FormulaFields("VencimentoBase").Text = "'" & CStr(DT1.Rows(0)("VencimentoBase")) & "€'"

                ' Same multi-currency handling as ImprimeMapa: both totals come from
                ' GetValoresReceberDoVencimento, along with the stored exchange rate.
                If _EscolaMultiMoeda Then
                    Dim PKVenc As Integer = CInt(DT1.Rows(0)("PKVencimento"))
                    Dim PKFunc As Integer = CInt(DT1.Rows(0)("PKPessoal"))
                    Dim ValorMoedaNacional As Tuple(Of Double, Double) = New InovarServices.Pessoal.VencimentoMultiMoedaService().GetValoresReceberDoVencimento(PKVenc, PKFunc)
                    oRpt.DataDefinition.FormulaFields("TotalReceber").Text = "'" & Utils.FormatarTexto2CasaDecimais(ValorMoedaNacional.Item1) & "€'"
                    oRpt.DataDefinition.FormulaFields("TaxaCambio").Text = "'(" & Utils.FormatarTexto2CasaDecimais(_TaxaCambioMultiMoeda) & "€)'"
                    oRpt.DataDefinition.FormulaFields("TotalReceberMT").Text = "'" & Utils.FormatarTexto2CasaDecimais(ValorMoedaNacional.Item2) & _EscolaMultiMoedaSiglaMoeda & "'"
                Else
                    oRpt.DataDefinition.FormulaFields("TotalReceber").Text = "'" & CStr(DT1.Rows(0)("TotalReceber")) & "€'"
                End If
                oRpt.DataDefinition.FormulaFields("Observacoes").Text = "'" & Utils.FazTexto(If(Trim(ObservacoesGeraisVencimento) <> "", ObservacoesGeraisVencimento & vbCrLf, "") & CStr(DT1.Rows(0)("Observacoes"))) & "'"
                oRpt.DataDefinition.FormulaFields("Processo").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Processo")) & "'"
                oRpt.DataDefinition.FormulaFields("Vencimento").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Vencimento")) & "€'"
                oRpt.DataDefinition.FormulaFields("Horario").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Horario")) & "'"
                oRpt.DataDefinition.FormulaFields("CategoriaProfissional").Text = "'" & Utils.FazTexto(DT1.Rows(0)("Categoria")) & "'"
                oRpt.DataDefinition.FormulaFields("NIB").Text = "'" & Utils.FazTexto(DT1.Rows(0)("NIB")) & "'"
                oRpt.DataDefinition.FormulaFields("MostraRecibo2").Text = False & ""
                oRpt.DataDefinition.FormulaFields("SituacaoFiscal").Text = "'" & CStr(DT1.Rows(0)("SituacaoFiscal")) & "'"
                oRpt.DataDefinition.FormulaFields("TxIRS").Text = "'" & CStr(DT1.Rows(0)("TxIRS")) & "'"

                oRpt.Subreports(1).Database.Tables(0).SetDataSource(_Logotipos)
                oRpt.Subreports(1).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"
                oRpt.Subreports(1).DataDefinition.FormulaFields("NIFEscola").Text = "'(NIF: " & _NifEscola & ")'"
                oRpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola & " - " & _CodPostalEscola) & "'"

                PdfRecibo = oRpt.ExportToStream(ExportFormatType.PortableDocFormat)

            End Using
        End If
        Return PdfRecibo
    End Function

    ''' <summary>
    ''' Builds the Telerik receipt from the table and appends it as one page to _ListaTelerik; it
    ''' produces no stream of its own. Values are passed as plain text without quoting or
    ''' Utils.FazTexto, and amounts get " €" with a space, unlike the Crystal layouts.
    ''' </summary>
    Private Sub ImprimeMapa_Telerik(DT1 As DataTable, ObservacoesGeraisVencimento As String, Docente As Boolean)

        ' Starts as "Índice" and becomes "Nível" for non-teachers, so the label is always set
        ' below.
        Dim imprimirNiveloueIndice = "Índice"

        If DT1.Rows.Count = 0 Then
            Return
        End If

        Dim mesF1 As String = DT1.Rows(0)("MesTexto")
        If _ImprimirComFF Then mesF1 = mesF1 & " (" & CStr(DT1.Rows(0)("FF")) & ")"
        If Not Docente Then imprimirNiveloueIndice = "Nível"

        Dim data As New Relatorios.Pessoal.ReciboVencimento.Dados With {
            .NomeEscola = _NomeImpressaoEscola,
            .ImgCabecalho = _LogotipoEscola,
            .NIFEscola = "(NIF: " & _NifEscola & ")",
            .MoradaEscola = _MoradaEscola & " - " & _CodPostalEscola,
            .AnoEconomico = _Ano,
            .Mes = mesF1,
            .NomeFunc = DT1.Rows(0)("Nome"),
            .NIF = DT1.Rows(0)("NIF"),
            .Indice = DT1.Rows(0)("Indice"),
            .VencimentoBase = CStr(DT1.Rows(0)("VencimentoBase")) & " €",
            .TotalReceber = CStr(DT1.Rows(0)("TotalReceber")) & " €",
            .Observacoes = If(Trim(ObservacoesGeraisVencimento) <> "", ObservacoesGeraisVencimento & vbCrLf, "") & CStr(DT1.Rows(0)("Observacoes")),
            .Processo = DT1.Rows(0)("Processo"),
            .Vencimento = CStr(DT1.Rows(0)("Vencimento")) & " €",
            .Horario = DT1.Rows(0)("Horario"),
            .CategoriaProfissional = DT1.Rows(0)("Categoria"),
            .NIB = DT1.Rows(0)("NIB"),
            .SituacaoFiscal = DT1.Rows(0)("SituacaoFiscal")
            }

        If imprimirNiveloueIndice <> "" Then
            data.LBIndiceOuNivel = imprimirNiveloueIndice
        End If

        ' Every row becomes one allowance/deduction line; for example, a table with 3 rows gives 3
        ' lines. Missing columns fall back to "" or 0 through row.Try.
        data.LstAbonosDescontos = New List(Of Relatorios.Pessoal.ReciboVencimento.Dados.Linha)
        For Each row As DataRow In DT1.Rows
            Dim newAbono As New Relatorios.Pessoal.ReciboVencimento.Dados.Linha With {
                .TipoAbono = row.Try(Of String)("TipoAbono", ""),
                .ValorAbono = row.Try(Of Double)("ValorAbono", 0.0R),
                .TipoDesconto = row.Try(Of String)("TipoDesconto", ""),
                .ValorDesconto = row.Try(Of Double)("ValorDesconto", 0.0R)
            }
            data.LstAbonosDescontos.Add(newAbono)
        Next

        Dim report As New Relatorios.Pessoal.ReciboVencimento(data)
        _ListaTelerik.AddPage(report)

    End Sub

    ''' <summary>
    ''' Crystal renderer for Angola receipts. Amounts are converted with CDbl and formatted to two
    ''' decimals with no currency sign, and the NISS number is printed. Only subreport 0 gets the
    ''' school header, and no general observations are added. An empty table returns Nothing.
    ''' </summary>
    Private Function ImprimeMapa_Angola(ByVal DT As DataTable) As IO.Stream

        Dim PdfRecibo As System.IO.Stream = Nothing

        If DT.Rows.Count = 0 Then
            Return PdfRecibo
        Else

            Dim mesF As String = DT.Rows(0)("MesTexto")
            ' Read before the empty-value checks of the report; a DBNull in NISS would fail this
            ' String assignment and raise an error to the caller.
            Dim Niss As String = DT.Rows(0)("NISS")

            If _ImprimirComFF Then mesF = mesF & " (" & CStr(DT.Rows(0)("FF")) & ")"
            Dim oRpt As New PE030_Recibo_Vencimento_Angola

            Using oRpt
                oRpt.Subreports(0).Database.Tables(0).SetDataSource(_Logotipos)
                oRpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"
                oRpt.Subreports(0).DataDefinition.FormulaFields("NIFEscola").Text = "'(NIF: " & _NifEscola & ")'"
                oRpt.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola & " - " & _CodPostalEscola) & "'"

                oRpt.Database.Tables(0).SetDataSource(DT)
                oRpt.DataDefinition.FormulaFields("Ano").Text = "'" & _Ano & "'"
                oRpt.DataDefinition.FormulaFields("Mes").Text = "'" & mesF & "'"
                oRpt.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(DT.Rows(0)("Nome")) & "'"
                oRpt.DataDefinition.FormulaFields("NIF").Text = "'" & CStr(DT.Rows(0)("NIF")) & "'"

                oRpt.DataDefinition.FormulaFields("Indice").Text = "'" & CStr(DT.Rows(0)("Indice")) & "'"
                ' Unlike the other layouts, VencimentoBase and TotalReceber are converted to
                ' Double and formatted to two decimals, so the columns must hold numeric values.
                oRpt.DataDefinition.FormulaFields("VencimentoBase").Text = "'" & Utils.FormatarTexto2CasaDecimais(CDbl(DT.Rows(0)("VencimentoBase"))) & "'"
                oRpt.DataDefinition.FormulaFields("TotalReceber").Text = "'" & Utils.FormatarTexto2CasaDecimais(CDbl(DT.Rows(0)("TotalReceber"))) & "'"
                oRpt.DataDefinition.FormulaFields("Observacoes").Text = "'" & Utils.FazTexto(DT.Rows(0)("Observacoes")) & "'"
                oRpt.DataDefinition.FormulaFields("Processo").Text = "'" & Utils.FazTexto(DT.Rows(0)("Processo")) & "'"
                oRpt.DataDefinition.FormulaFields("CategoriaProfissional").Text = "'" & Utils.FazTexto(DT.Rows(0)("Categoria")) & "'"
                oRpt.DataDefinition.FormulaFields("NISS").Text = "'" & Utils.FazTexto(Niss) & "'"

                oRpt.DataDefinition.FormulaFields("NIB").Text = "'" & Utils.FazTexto(DT.Rows(0)("NIB")) & "'"

                PdfRecibo = oRpt.ExportToStream(ExportFormatType.PortableDocFormat)

            End Using
        End If

        Return PdfRecibo
    End Function

End Class
