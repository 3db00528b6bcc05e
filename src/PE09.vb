' Builds a roles report (cargos) as one merged PDF for staff chosen in a selection dialog. The
' button, or Print, opens EscolherFuncionariosP005, whose PodeImprimir event calls AbreBarra with
' the selected staff IDs. AbreBarra resets the run state, copies school header data from
' UserHelper, gives MostraResultados to the progress bar's Terminou and runs ImprimirMapa.
' ImprimirMapa adds one PDF per staff member who has roles to _ListaPDF; MostraResultados merges
' and sends them, or shows the stored error text instead.
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarMais.Core.Extensions
Public Class PE09
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    Private sPessoal As New PessoalService
    Private sPessoalN As New PessoalServiceNew
    ''' <summary>
    ''' Filled by AbreBarra from UserHelper before the task runs; ImprimirMapa reads only these
    ''' fields for each report header.
    ''' </summary>
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As Drawing.Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _LogUtilizadorIP As String = ""
    Private _ListaFKPessoal As New Generic.List(Of Integer)
    ''' <summary>
    ''' Cleared at the start of every run so a repeat print does not merge earlier reports.
    ''' </summary>
    Private _ListaPDF As New Generic.List(Of Stream)
    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' A non-empty value makes MostraResultados show the error popup instead of a file.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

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
    ''' Goes through the button so interface callers get the same selection dialog.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim form As New EscolherFuncionariosP005
        AddHandler form.PodeImprimir, AddressOf AbreBarra
        ' These dialog flags differ from the PE08 call; the selection comes back through
        ' PodeImprimir to AbreBarra.
        form.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal, True, False, False, False, False)
        form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the staff list is used from the event arguments. The error text and PDF list are reset
    ''' before the task starts.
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
        _ListaPDF.Clear()
        PBar = New TaskBarEx.FrmProgressBar("PE09_" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE09")
        ' MostraResultados is registered before RunTask starts ImprimirMapa.
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Errors win even if some PDFs exist. Otherwise the PDFs are merged into one file named with
    ''' the button caption plus ".pdf", or a "no data" message appears.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ListaPDF.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
            End If
        End If
    End Sub

    Private Sub ImprimirMapa()
        Try
            ' The bar spans 1 to total+1, but c advances only for staff with roles. With 3
            ' selected and one without roles, the last message reads "(2 de 3)".
            Dim total As Integer = _ListaFKPessoal.Count
            If PBar IsNot Nothing Then
                PBar.SetMinMaxProgressBar(1, total + 1)
            End If
            Dim c As Integer = 1

            Dim d As Relatorios.Pessoal.Cargos.Dados

            For Each _fk As Integer In _ListaFKPessoal
                ' Roles are fetched first, so staff without any are skipped with no name lookup
                ' and no progress update.
                Dim listaDOCargos = sPessoal.DaListaPessoalCargos(_fk)
                If listaDOCargos.Count = 0 Then
                Else
                    Dim _numProc As Tuple(Of Integer, String) = sPessoalN.GetNumeroProcessoNome(_fk)
                    If PBar IsNot Nothing Then
                        PBar.ReportProgress(c, "", _numProc.Item1 & " - " & _numProc.Item2 & " (" & c & " de " & total & ")")
                    End If
                    c += 1

                    ' d is declared outside the loop but replaced for each staff member, so
                    ' reports never share lines.
                    d = New Relatorios.Pessoal.Cargos.Dados
                    d.NomeEscola = _EscolaNomeEscolaImpressao
                    d.DataImpresso = Date.Now.ToShortDateString
                    d.ImgCabecalho = _LogotipoEscola
                    d.IDRelatorio = "PE09"
                    d.EmailEscola = _EscolaEmailEscola
                    d.MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
                    d.TelefoneEscola = _EscolaTelefoneEscola
                    d.NomeFunc = _numProc.Item1 & " » " & _numProc.Item2
                    d.LstDados = New List(Of Relatorios.Pessoal.Cargos.Dados.Linha)

                    ' Each role becomes one report line: school year, designation, start, end,
                    ' hours and reduction.
                    For Each oDOC In listaDOCargos
                        Dim x As New Relatorios.Pessoal.Cargos.Dados.Linha
                        x.Ano = oDOC.Ano_Lectivo
                        x.Designacao = oDOC.Nome_Cargo
                        x.Inicio = oDOC.Data_Inicio
                        x.Termo = oDOC.Data_Termo
                        x.Horas = oDOC.Num_Horas
                        x.Reducao = oDOC.Reducao_CL
                        d.LstDados.Add(x)
                    Next

                    ' The rendered bytes stay in memory until MostraResultados merges them.
                    Dim report = New Relatorios.Pessoal.Cargos(d)
                    Dim xms As New MemoryStream(InovarMais.Reporting.Extensions.ToPDF(report))
                    If xms IsNot Nothing Then
                        _ListaPDF.Add(xms)
                    End If
                End If
            Next

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

End Class
