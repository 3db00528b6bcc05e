' Produces each chosen employee's performance-evaluation history, either as one merged PDF or as a
' single Excel sheet. The click opens a staff chooser, whose PodeImprimir event calls AbreBarra
' with the chosen ids and the Excel choice. AbreBarra copies school details from UserHelper,
' resets the outputs, prepares the Excel table if needed, and runs ImprimirMapa under a progress
' bar. ImprimirMapa loops over the employees and adds either rows to _DTImpExcel or one PDF stream
' per employee to _ListaPDF. When the bar completes, MostraResultados picks the output according
' to _ImpExcel.
Option Strict Off
Option Explicit On
Imports InovarServices
Imports InovarMais.Reporting
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports Relatorios.Pessoal.Avaliacoes

Public Class PE016
    Inherits UserControlBase
    Implements IAmReportButton
    Private sPessoal As New InovarServices.Pessoal.PessoalService
    ''' <summary>
    ''' Supplies both the process number and name and the evaluation list for each employee.
    ''' </summary>
    Private sPessoalN As New InovarServices.Pessoal.PessoalServiceNew
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

#Region "Informações da Escola"
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
#End Region

    Private _LogUtilizadorIP As String = ""
    Private _ListaFKPessoal As New List(Of Integer)
    ''' <summary>
    ''' Holds one stream per employee who has evaluations; MostraResultados merges them into one
    ''' file.
    ''' </summary>
    Private _ListaPDF As New List(Of IO.Stream)
    ''' <summary>
    ''' Set from the chooser; it decides both what ImprimirMapa builds and what MostraResultados
    ''' sends.
    ''' </summary>
    Private _ImpExcel As Boolean = False
    Private _DTImpExcel As New DataTable

#Region "Eventos"
    Private PBar As TaskBarEx.FrmProgressBar
    Private _ErroBarraProgresso As String = ""

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        Dim frmRF As New EscolherFuncionariosP005
        ' The handler is attached before ShowDialog, so the selection made in the dialog reaches
        ' AbreBarra.
        AddHandler frmRF.PodeImprimir, AddressOf AbreBarra
        frmRF.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal, False, False, False, True, False)
        frmRF.ShowDialog()
    End Sub

    Private Sub AbreBarra(ListaFKPessoal As List(Of Integer), MostraProcesso As Boolean, ImpExcel As Boolean, P005ImpAcoesFormacao As Boolean)
        _ErroBarraProgresso = ""
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage()
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        _ListaFKPessoal = ListaFKPessoal
        _ImpExcel = ImpExcel

        ' Emptied so that streams from an earlier run are not merged into this download.
        _ListaPDF.Clear()

        If _ImpExcel Then
            ' The column order must match the argument order of Rows.Add in ImprimirMapa, because
            ' rows are added positionally; Processo and Avaliação Quantitativa are typed, so their
            ' values are converted on insert.
            _DTImpExcel = New DataTable
            _DTImpExcel.Columns.Add("Processo", GetType(Integer))
            _DTImpExcel.Columns.Add("Nome", GetType(String))
            _DTImpExcel.Columns.Add("Ano", GetType(String))
            _DTImpExcel.Columns.Add("Data", GetType(String))
            _DTImpExcel.Columns.Add("Indice", GetType(String))
            _DTImpExcel.Columns.Add("Avaliação", GetType(String))
            _DTImpExcel.Columns.Add("Avaliação Quantitativa", GetType(Double))
            _DTImpExcel.Columns.Add("Mobiliza", GetType(String))
            _DTImpExcel.AcceptChanges()
        End If

        ' The progress task is named by the report code and the user's IP, so one user cannot start it twice at once.
        PBar = New TaskBarEx.FrmProgressBar("PE016_" & _LogUtilizadorIP, True)

        PBar.SetTitle("PE016")
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub MostraResultados()
        ' Any recorded error wins over partial output, so an exception halfway through the loop
        ' shows the popup instead of an incomplete file.
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else

            If _ImpExcel Then
                ' When no selected employee has evaluations the table has no rows and the user
                ' gets a message instead of an empty sheet.
                If _DTImpExcel.Rows.Count = 0 Then
                    Me.Cursor = Cursors.Default
                    MostraMessageBox("Impressões", "Não há dados para imprimir")

                Else
                    SendFile(_DTImpExcel.ExportToNewByteArrayExcel, NomeReduzidoRelatorio & ".xls", InovarMais.Core.Shared.DownloadContentType.Excel)

                End If

            Else
                If _ListaPDF.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    ' All per-employee PDFs are merged in selection order into a single download.
                    SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
                    Me.Cursor = Cursors.Default
                Else
                    Me.Cursor = Cursors.Default
                    MostraMessageBox("Impressões", "Não há dados para imprimir")
                End If
            End If


        End If

    End Sub
#End Region
#Region "Relatório"

    Private Sub ImprimirMapa()
        Try
            Dim TotalReduzido As Integer = _ListaFKPessoal.Count

            ' The bar runs from 1 to count+1 and each employee reports its position before its
            ' work starts; for example, with 3 employees it shows 1, 2 and 3 against a maximum of
            ' 4.
            If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, TotalReduzido + 1)

            Dim i As Integer = 1
            For Each fkPessoal As Integer In _ListaFKPessoal
                Dim NumeroNome = sPessoalN.GetNumeroProcessoNome(fkPessoal)

                ' The message reads like "number - name (2 de 5)", using the same tuple that later
                ' labels the rows.
                If PBar IsNot Nothing Then PBar.ReportProgress(i, "", NumeroNome.Item1 & " - " & NumeroNome.Item2 & " (" & i & " de " & TotalReduzido & ")")
                i += 1

                Dim _lst As List(Of InovarServices.DALDTOs.DTOPessoalAvalDesempenho) = sPessoalN.GetPessoalAvaliacaoDesempenho(fkPessoal)

                ' Employees without evaluations add nothing to either output, so they produce no
                ' Excel rows and no PDF page.
                If _lst.Count = 0 Then
                    'Não há dados, nem em Excel, nem em PDF.
                ElseIf _ImpExcel Then

                    For Each DTO In _lst
                        Dim _mobilizacao As String = ""
                        ' Each mobilisation becomes "escalao (dd/mm/yyyy); " joined together,
                        ' leaving a trailing "; ", and an empty list leaves an empty cell in
                        ' Excel.
                        For Each DTOM In DTO._MobilizaEscalao
                            _mobilizacao = _mobilizacao & DTOM._EscalaoMobiliza & " (" & DTOM._DataEscalaoMobiliza.To_ddmmyyyy_ZeroPadded & "); "
                        Next
                        ' The year label is the start year plus the last two digits of the next
                        ' year: 2020 becomes "2020/21". The Data column receives the evaluation
                        ' date as is, not the padded format used in the PDF.
                        _DTImpExcel.Rows.Add(NumeroNome.Item1, NumeroNome.Item2, DTO._AnoLetivo & "/" & Strings.Right(DTO._AnoLetivo + 1, 2), DTO._DataAvaliacao, DTO._EscalaoAtual, DTO._DescricaoAvaliacao, DTO._AvaliacaoQuantitativa, _mobilizacao)
                    Next

                Else
                    Dim _dados As New Dados
                    _dados.NomeEscola = _EscolaNomeEscolaImpressao
                    _dados.DataImpresso = Date.Now.ToShortDateString()
                    _dados.ImgCabecalho = Me._LogotipoEscola
                    _dados.IDRelatorio = "PE016"
                    _dados.EmailEscola = _EscolaEmailEscola
                    _dados.MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
                    _dados.TelefoneEscola = _EscolaTelefoneEscola

                    ' The employee heading is "number » name".
                    _dados.NomeFunc = NumeroNome.Item1 & " » " & NumeroNome.Item2
                    'Dados das Linhas
                    _dados.LstDados = New List(Of Dados.Linha)

                    For Each DTO In _lst
                        Dim linha As New Dados.Linha
                        linha.AnoLetivo = DTO._AnoLetivo & "/" & Strings.Right(DTO._AnoLetivo + 1, 2)
                        linha.Data = DTO._DataAvaliacao.To_ddmmyyyy_ZeroPadded
                        linha.Indice = DTO._EscalaoAtual
                        linha.Avaliacao = DTO._DescricaoAvaliacao
                        linha.Valor = DTO._AvaliacaoQuantitativa
                        Dim _mobilizacao As String = ""
                        For Each DTOM In DTO._MobilizaEscalao
                            _mobilizacao = _mobilizacao & DTOM._EscalaoMobiliza & " (" & DTOM._DataEscalaoMobiliza.To_ddmmyyyy_ZeroPadded & "); "
                        Next
                        ' In the PDF an employee with no mobilisations shows "--" instead of a
                        ' blank cell.
                        If _mobilizacao = "" Then _mobilizacao = "--"
                        linha.Mobiliza = _mobilizacao
                        _dados.LstDados.Add(linha)
                    Next

                    Dim _relatorio As New Relatorios.Pessoal.Avaliacoes(_dados)
                    Dim PDF As New IO.MemoryStream(_relatorio.ToPDF)
                    If PDF IsNot Nothing Then
                        _ListaPDF.Add(PDF)
                    End If
                End If
            Next

        Catch ex As Exception
            ' The first exception stops the loop for all remaining employees, and its text is
            ' shown by MostraResultados.
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

#End Region


End Class
