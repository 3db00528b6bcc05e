' Builds a training-actions report for staff chosen in a selection dialog, either as one merged
' PDF or as a single Excel sheet. Clicking cmdReport, or calling Print, opens
' EscolherFuncionariosP005, whose PodeImprimir event calls AbreBarra with the chosen staff IDs and
' the Excel option. AbreBarra resets the per-run fields, copies school header data from UserHelper
' and starts ImprimirMapa through the progress bar. ImprimirMapa fills either _DTImpExcel or
' _ListaPDF, and MostraResultados, handed to the bar's Terminou, then delivers the result. Error
' text left in _ErroBarraProgresso by either step is shown in place of any file.
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarMais.Core.Extensions
Public Class PE08
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' sPessoal supplies each staff member's training actions; sPessoalN supplies the (process
    ''' number, name) pair used in progress messages, Excel rows and PDF headers.
    ''' </summary>
    Private sPessoal As New PessoalService
    Private sPessoalN As New PessoalServiceNew
    ''' <summary>
    ''' AbreBarra copies these header values from UserHelper before the task starts, and
    ''' ImprimirMapa reads only these fields when building each PDF, so they must be set first.
    ''' </summary>
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As Drawing.Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _LogUtilizadorIP As String = ""
    ''' <summary>
    ''' ImprimirMapa walks these IDs in the order given, so Excel rows and merged PDF pages follow
    ''' the dialog's selection order.
    ''' </summary>
    Private _ListaFKPessoal As New Generic.List(Of Integer)
    ''' <summary>
    ''' Holds one in-memory PDF per staff member who has records; AbreBarra clears it each run so a
    ''' repeated print does not merge the earlier output.
    ''' </summary>
    Private _ListaPDF As New Generic.List(Of Stream)
    ''' <summary>
    ''' Set each run from the dialog; it chooses both what ImprimirMapa fills and what
    ''' MostraResultados sends.
    ''' </summary>
    Private _ImpExcel As Boolean = False
    Private _DTImpExcel As New DataTable
    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' Any non-empty value makes MostraResultados open the error popup and send no file.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

	''' <summary>
	''' The long name is the button's tooltip text; the short name is its caption, which also
	''' becomes the download file name.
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

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Going through PerformClick means callers using IAmReportButton get the same selection dialog
    ''' as a user clicking the button.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' Nothing is printed unless the dialog raises PodeImprimir, which routes the selection to
        ' AbreBarra.
        Dim form As New EscolherFuncionariosP005
        AddHandler form.PodeImprimir, AddressOf AbreBarra
        form.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal, False, False, False, True, False)
        form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets the error text and the PDF list before starting, so leftovers from an earlier run
    ''' cannot reach MostraResultados.
    ''' </summary>
    Private Sub AbreBarra(ListaFKPessoal As List(Of Integer), MostraProcesso As Boolean, ImpExcel As Boolean, P005ImpAcoesFormacao As Boolean)
        _ErroBarraProgresso = ""
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _ListaFKPessoal = ListaFKPessoal
        _ImpExcel = ImpExcel
        _ListaPDF.Clear()
        If _ImpExcel = True Then
            ' Columns must stay in the same order and types as the 15 values passed to Rows.Add in
            ' ImprimirMapa. A new table each run drops the rows of any earlier export.
            _DTImpExcel = New DataTable
            _DTImpExcel.Columns.Add("Processo", GetType(Integer))
            _DTImpExcel.Columns.Add("Nome", GetType(String))
            _DTImpExcel.Columns.Add("Ano", GetType(String))
            _DTImpExcel.Columns.Add("Formação", GetType(String))
            _DTImpExcel.Columns.Add("Instituição", GetType(String))
            _DTImpExcel.Columns.Add("Inicio", GetType(String))
            _DTImpExcel.Columns.Add("Termo", GetType(String))
            _DTImpExcel.Columns.Add("Horas", GetType(Double))
            _DTImpExcel.Columns.Add("Escalão", GetType(String))
            _DTImpExcel.Columns.Add("Horas Por Utilizar", GetType(Double))
            _DTImpExcel.Columns.Add("Creditos", GetType(Double))
            _DTImpExcel.Columns.Add("Classificação", GetType(String))
            _DTImpExcel.Columns.Add("Observações", GetType(String))
            _DTImpExcel.Columns.Add("Artigo_8", GetType(String))
            _DTImpExcel.Columns.Add("Artigo_9", GetType(String))
            _DTImpExcel.AcceptChanges()
        End If
        ' The window key joins the report ID and the user's IP. MostraResultados is given to
        ' Terminou before RunTask starts ImprimirMapa.
        PBar = New TaskBarEx.FrmProgressBar("PE08_" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE08")
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Errors take priority: even if some PDFs were built, only the popup appears. In Excel mode an
    ''' empty table gives the "no data" message; otherwise the table is exported as the caption plus
    ''' ".xls".
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ImpExcel = True Then
                If _DTImpExcel.Rows.Count = 0 Then
                    Me.Cursor = Cursors.Default
                    Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
                Else
                    SendFile(UiExtensions.ExportToNewByteArrayExcel(_DTImpExcel), NomeReduzidoRelatorio & ".xls", InovarMais.Core.[Shared].DownloadContentType.Excel)
                End If
            Else
                ' The per-staff PDFs are merged into one download in list order, with the wait
                ' cursor shown during the merge.
                If _ListaPDF.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
                    Me.Cursor = Cursors.Default
                Else
                    Me.Cursor = Cursors.Default
                    Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
                End If
            End If

        End If
    End Sub

    Private Sub ImprimirMapa()
        Try
            ' With 3 staff selected the bar spans 1 to 4 and c reports 1, 2 and 3, e.g. "1234 -
            ' Nome (2 de 3)". Here c advances for every staff member, including those with no
            ' records.
            Dim total As Integer = _ListaFKPessoal.Count
            If PBar IsNot Nothing Then
                PBar.SetMinMaxProgressBar(1, total + 1)
            End If
            Dim c As Integer = 1

            For Each _fk As Integer In _ListaFKPessoal
                Dim _numProc As Tuple(Of Integer, String) = sPessoalN.GetNumeroProcessoNome(_fk)

                If PBar IsNot Nothing Then
                    PBar.ReportProgress(c, "", _numProc.Item1 & " - " & _numProc.Item2 & " (" & c & " de " & total & ")")
                End If
                c += 1

                ' A staff member with no training actions adds nothing to either output.
                Dim lst = sPessoal.DaListaPessoalAccaoFormacao(_fk)

                If lst.Count = 0 Then
                Else
                    If _ImpExcel = True Then
                        'INFORMAÇÃO PARA IMPRESSÃO EM EXCEL
                        For Each l In lst
                            Dim _str As String = "--"
                            ' Several escalões are joined with " ; ", so A and B give "A ; B"; an
                            ' empty list leaves "--".
                            If l._ListaEscaloes.Count > 0 Then
                                Dim _lstEsc = l._ListaEscaloes.Select(Function(x) x._Escalao).ToList
                                _str = String.Join(" ; ", _lstEsc)
                            End If
                            ' Values follow the column order set in AbreBarra. The two Artigo
                            ' flags become "Sim" or "Não" here, while the PDF lines keep the raw
                            ' booleans.
                            _DTImpExcel.Rows.Add(_numProc.Item1, _numProc.Item2, l.Ano, l.Formacao, l._Instituicao, l._DataInicio, l._DataTermo, l.Horas, _str,
                                                 l._NumHorasPorUtilizar, l.Creditos, l._Classificacao, l.Observacoes, If(l._Artigo8 = True, "Sim", "Não"), If(l._Artigo9 = True, "Sim", "Não"))
                        Next
                    Else
                        'INFORMAÇÃO PARA IMPRESSÃO EM PDF
                        Dim d As New Relatorios.Pessoal.AccoesFormacao.Dados
                        d.NomeEscola = _EscolaNomeEscolaImpressao
                        d.DataImpresso = Date.Now.ToShortDateString
                        d.ImgCabecalho = _LogotipoEscola
                        d.IDRelatorio = "PE08"
                        d.EmailEscola = _EscolaEmailEscola
                        d.MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
                        d.TelefoneEscola = _EscolaTelefoneEscola
                        d.NomeFunc = _numProc.Item1 & " » " & _numProc.Item2
                        d.LstDados = New List(Of Relatorios.Pessoal.AccoesFormacao.Dados.Linha)

                        For Each oDOA In lst
                            Dim _str As String = "--"
                            If oDOA._ListaEscaloes.Count > 0 Then
                                Dim _lstEsc = oDOA._ListaEscaloes.Select(Function(x) x._Escalao).ToList
                                _str = String.Join(" ; ", _lstEsc)
                            End If

                            Dim y As New Relatorios.Pessoal.AccoesFormacao.Dados.Linha
                            y.Ano = oDOA.Ano
                            y.Creditos = oDOA.Creditos
                            y.Horas = oDOA.Horas
                            y.Escalao = _str
                            y.HorasPorUtilizar = oDOA._NumHorasPorUtilizar
                            y.NomeFormacao = oDOA.Formacao
                            y.Instituicao = oDOA._Instituicao
                            y.Inicio = oDOA._DataInicio
                            y.Fim = oDOA._DataTermo
                            y.Art8 = oDOA._Artigo8
                            y.Art9 = oDOA._Artigo9
                            y.Classificacao = oDOA._Classificacao
                            y.Obs = oDOA.Observacoes
                            d.LstDados.Add(y)
                        Next

                        ' The report is rendered to PDF bytes and kept in memory until
                        ' MostraResultados merges the list.
                        Dim report = New Relatorios.Pessoal.AccoesFormacao(d)
                        Dim xms As New MemoryStream(InovarMais.Reporting.Extensions.ToPDF(report))
                        If xms IsNot Nothing Then
                            _ListaPDF.Add(xms)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

End Class
