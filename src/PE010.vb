' Produces, for each selected staff member, a PDF map of their absences over a chosen date range,
' and sends the user one merged PDF. The button click copies school and session data into fields
' and opens a selection dialog. The dialog's PodeImprimir event calls AbreProgress, which stores
' the choices, may load municipality numbers, and starts ImprimirMapa as a progress-bar task.
' ImprimirMapa fetches all absences once, splits them per person and calls PreencheMapa, which
' builds per-type totals and passes both tables to GeraImpressao for the Crystal Reports export.
' Errors collect in _ErroBarraProgresso and PDF streams in _ListaPDF, and MostraResultados reads
' both when the task ends.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports TaskBarEx
Imports InovarServices.DALDTOs
Imports InovarServices.CrystalReportsExtensions
Imports System.IO
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web

Public Class PE010
    Inherits UserControlBase
    Implements IAmReportButton


#Region "Atributos e Propriedades"
    ''' <summary>
    ''' Filled in cmdReport_Click and read by GeraImpressao while it builds each person's PDF.
    ''' </summary>
    Private _LogotiposRelatoriosDataTable As New DataTable
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""
    Private _LogUtilizadorIP As String = ""
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' PDF streams from ImprimirMapa, one per printed person in list order; cleared on each click
    ''' and merged by MostraResultados.
    ''' </summary>
    Private _ListaPDF As New List(Of Stream)
    Private _ListaPessoal As New List(Of DTOListaPessoal)
    Private _DataInicio As Date = Nothing
    Private _DataFim As Date = Nothing
    Private _FKFalta As Integer = 0
    Private _ImpMesmoSemFaltas As Boolean = False
    Private _PorDescontarNoVencimento As Boolean = False
    Private _MostrarNumMunicipio As Boolean = False
    ''' <summary>
    ''' Maps PK_Pessoal to municipality number; filled only when _MostrarNumMunicipio is set, and a
    ''' person with no entry prints an empty number.
    ''' </summary>
    Private _ListaPessoalComNumMunicipio As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Progress window of the current run; ImprimirMapa and PreencheMapa check it for Nothing
    ''' before using it.
    ''' </summary>
    Private PBar As FrmProgressBar
#End Region


#Region "Interface IAmReportButton"
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' Simulates a click, so printing from outside goes through the same dialog flow as the button.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.cmdReport.PerformClick()
    End Sub

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
#End Region


    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' *** GUARDAR AS VARIAVEIS DO USER HELPER PARA POR NAS THREADS
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        ' Reset so a previous run's choice cannot carry over; the dialog supplies the real value
        ' through AbreProgress.
        _ImpMesmoSemFaltas = False
        ' Drops streams left by an earlier run so they are not merged into this PDF.
        _ListaPDF.Clear()

        Dim frmEscolher = New JEscolherDadosP010()
        frmEscolher.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)
        ' Printing starts only when the dialog raises PodeImprimir; closing it without that event
        ' prints nothing.
        AddHandler frmEscolher.PodeImprimir, AddressOf AbreProgress
        frmEscolher.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores the dialog's choices in fields because ImprimirMapa runs as a parameterless task and
    ''' reads everything from them.
    ''' </summary>
    Private Sub AbreProgress(ListaPessoal As List(Of DTOListaPessoal), DataInicio As Date, DataFim As Date, FKFalta As Integer, ImpMesmoSemFaltas As Boolean, PorDescontarVencimento As Boolean, MostrarNumMunicipio As Boolean)
        _ErroBarraProgresso = ""
        _ListaPessoal = ListaPessoal
        _DataInicio = DataInicio
        _DataFim = DataFim
        _FKFalta = FKFalta
        _ImpMesmoSemFaltas = ImpMesmoSemFaltas
        _PorDescontarNoVencimento = PorDescontarVencimento
        _MostrarNumMunicipio = MostrarNumMunicipio
        ' Cleared on each run so numbers from an earlier selection are not reused when the flag is
        ' off.
        _ListaPessoalComNumMunicipio.Clear()

        If _MostrarNumMunicipio Then
            ' *** VAI BUSCAR OS NÚMEROS DE MUNICIPIO DA FERIE SUBSIDIO DO ANO LECTIVO MAIS RECENTE
            Dim lista = (From x In _ListaPessoal Select x.PK_Pessoal).Distinct.ToList
            Dim svc = New PessoalMunicipiosService
            _ListaPessoalComNumMunicipio = svc.GetListaPessoalComNumeroMunicipio(lista)
        End If

        PBar = New FrmProgressBar("PRINT_PE010" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE010")
        ' The completion callback is registered before the task starts, so MostraResultados runs
        ' once ImprimirMapa finishes.
        PBar.Terminou(AddressOf MostraResultados)
        ' Exceptions raised while starting the task are kept as text for MostraResultados to show.
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub ImprimirMapa()
        Me.Cursor = Cursors.WaitCursor

        ' Cria a Tabela de Tipo de Falta Vazia
        Dim Faltas As New DataTable
        Faltas.Columns.Add("Processo", GetType(String))
        Faltas.Columns.Add("Nome", GetType(String))
        Faltas.Columns.Add("Docente", GetType(String))
        Faltas.Columns.Add("Data", GetType(String))
        Faltas.Columns.Add("Falta", GetType(String))
        Faltas.Columns.Add("Dias", GetType(Integer))
        Faltas.Columns.Add("Tempos", GetType(Integer))
        Faltas.Columns.Add("MeioDia", GetType(Integer))
        Faltas.Columns.Add("Horas", GetType(Integer))
        Faltas.Columns.Add("FKPessoal", GetType(Integer))
        Faltas.AcceptChanges()
        ' Single blank row with zero counts, used as the data of a person with no absences when
        ' they are printed anyway; its Falta is empty, so PreencheMapa yields one totals row with
        ' an empty motive and zeros.
        Faltas.Rows.Add("", "", "", "", "", 0, 0, 0, 0, 0)

        ' Busca as Faltas do Caltedor
        Dim SvcImpressoes = New ImpressoesService
        ' One service call fetches absences for all selected people; the rows are split per person
        ' below by FKPessoal.
        Dim DtDadosP010 As DataTable = SvcImpressoes.ImprimirMapa010((From x In _ListaPessoal Select x.PK_Pessoal).ToList, _DataInicio, _DataFim, _FKFalta, _PorDescontarNoVencimento)

        ' With no rows and no request to print people without absences, the run ends with
        ' _ListaPDF empty, so MostraResultados reports that there is nothing to print.
        If DtDadosP010.Rows.Count = 0 AndAlso (_ImpMesmoSemFaltas = False) Then
            Exit Sub
        End If

        If PBar IsNot Nothing Then
            ' The range runs from 1 to count plus one, so every cnt value reported (1 up to count)
            ' stays inside it.
            PBar.SetMinMaxProgressBar(1, _ListaPessoal.Count + 1)
        End If

        Dim cnt As Integer = 1
        ' Example: with three people where the second has no absences and _ImpMesmoSemFaltas is
        ' False, the first prints as 1 of 3, the second is skipped without advancing cnt, and the
        ' third prints as 2 of 3.
        For Each rowPessoal In _ListaPessoal
            Dim DtPorPessoa As New DataTable

            Dim Resultados() As DataRow = DtDadosP010.Select("FKPessoal = " & rowPessoal.PK_Pessoal & "")
            If (Resultados Is Nothing) OrElse (Resultados.Count = 0) Then
                ' Esta Pessoa não tem Faltas
                If _ImpMesmoSemFaltas = False Then
                    Continue For
                End If

                DtPorPessoa = Faltas.Copy
            Else
                ' CopyToDataTable keeps the service result's columns, which GeraImpressao binds to
                ' the report.
                DtPorPessoa = Resultados.CopyToDataTable
            End If

            Dim numMun As String = ""
            ' A missing key leaves the number empty instead of throwing.
            If _MostrarNumMunicipio AndAlso _ListaPessoalComNumMunicipio.ContainsKey(rowPessoal.PK_Pessoal) Then numMun = _ListaPessoalComNumMunicipio.Item(rowPessoal.PK_Pessoal)

            Dim ms As Stream = PreencheMapa(DtPorPessoa, _DataInicio, _DataFim, cnt, rowPessoal.NumProcesso, rowPessoal.Nome, (rowPessoal.Docente = "S"), numMun)
            cnt += 1
            ' PreencheMapa returns Nothing when it failed, so that person adds no pages.
            If ms IsNot Nothing Then
                _ListaPDF.Add(ms)
            End If
        Next

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds one person's totals table and exports their PDF; any exception overwrites
    ''' _ErroBarraProgresso and Nothing is returned, so the loop carries on with the next person.
    ''' </summary>
    Private Function PreencheMapa(ByVal DT As DataTable, ByVal DataInicio As Date, ByVal DataFim As Date, ByVal cnt As Integer, ByVal Processo As String, ByVal Nome As String, ByVal Docente As Boolean, ByVal NumMunicipio As String) As Stream
        Try
            ' Vai ver a informação para preencher a tabela de Totais
            Dim ListaFaltas As New List(Of String)
            If PBar IsNot Nothing Then
                ' The message reads as process number, name and position, e.g. 123 - Name (2 de
                ' 5).
                PBar.ReportProgress(cnt, "", Processo & " - " & Nome & " (" & cnt & " de " & _ListaPessoal.Count & ")")
            End If

            For Each rowFaltas As DataRow In DT.Rows
                ' Junta na lista a informação de quais são os tipos de faltas para saber depois quantas horas para cada tipo de faltas
                Dim Falta As String = rowFaltas("Falta")
                If ListaFaltas.Contains(Falta) = False Then
                    ListaFaltas.Add(Falta)
                End If
            Next
            ' Sorted so the totals table lists absence types in alphabetical order.
            ListaFaltas.Sort()

            Dim DtTotal As New DataTable
            DtTotal.Columns.Add("Motivo", GetType(String))
            DtTotal.Columns.Add("Dias", GetType(String))
            DtTotal.Columns.Add("Horas", GetType(String))
            DtTotal.Columns.Add("Tempos", GetType(String))
            DtTotal.Columns.Add("T_Dias", GetType(String))
            DtTotal.Columns.Add("T_Tempos", GetType(String))
            DtTotal.AcceptChanges()

            For iCntFaltas = 0 To ListaFaltas.Count - 1
                ' Vai buscar as Linhas com o tipo de falta
                Dim TotalDias As Integer = 0
                Dim TotalTempos As Integer = 0
                Dim TotalHoras As Integer = 0
                Dim TotalMeioDia As Integer = 0

                With DtTotal
                    ' Single quotes are doubled so a type such as O'X filters as 'O''X' instead of
                    ' ending the literal early.
                    Dim Resultados() As DataRow = DT.Select("Falta = '" & ListaFaltas.Item(iCntFaltas).Replace("'", "''") & "'")
                    For Each rowFaltas As DataRow In Resultados
                        ' IsNumeric skips null or non-numeric cells, which then add nothing to the
                        ' totals.
                        If IsNumeric(rowFaltas("Dias")) Then
                            TotalDias += CType(rowFaltas("Dias"), Integer)
                        End If

                        If IsNumeric(rowFaltas("Horas")) Then
                            TotalHoras += CType(rowFaltas("Horas"), Integer)
                        End If

                        If IsNumeric(rowFaltas("Tempos")) Then
                            TotalTempos += CType(rowFaltas("Tempos"), Integer)
                        End If

                        If IsNumeric(rowFaltas("MeioDia")) Then
                            TotalMeioDia += CType(rowFaltas("MeioDia"), Integer)
                        End If
                    Next

                    .Rows.Add(ListaFaltas.Item(iCntFaltas), TotalDias, TotalHoras, TotalMeioDia, TotalDias, TotalTempos)
                    .AcceptChanges()
                End With
            Next

            ' Faz o PDF
            Return GeraImpressao(DT, DtTotal, DataInicio, DataFim, Docente, Processo, Nome, NumMunicipio)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Teaching staff always get the docente layout, whatever the other flags; for others the
    ''' PE021_a layout is used only when municipality numbers are shown.
    ''' </summary>
    Private Function GeraImpressao(ByVal DT As DataTable, ByVal DTTotal As DataTable, ByVal DataInicio As Date, ByVal DataFim As Date, ByVal Docente As Boolean, ByVal Processo As String, ByVal Nome As String, ByVal NumMunicipio As String) As Stream
        Dim Rpt As ReportDocument = Nothing
        If Docente Then
            Rpt = New PE010_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Docente()
        ElseIf _MostrarNumMunicipio Then
            Rpt = New PE021_a_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente()
        Else
            Rpt = New PE021_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente()
        End If

        ' Using disposes the report after ExportToStream has produced the returned stream.
        Using Rpt
            ' Subreport 0 holds the logos and school name, subreport 2 the totals table and
            ' subreport 1 the footer.
            Rpt.Subreports.Item(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            Rpt.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

            Rpt.Database.Tables(0).SetDataSource(DT)
            Rpt.Subreports.Item(2).Database.Tables(0).SetDataSource(DTTotal)
            ' Formula values are Crystal string literals, hence the surrounding single quotes.
            Rpt.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(Nome) & "'"
            Rpt.DataDefinition.FormulaFields("NumProcesso").Text = "'" & Processo & "'"
            If _MostrarNumMunicipio Then Rpt.DataDefinition.FormulaFields("NumeroMunicipio").Text = "'" & NumMunicipio & "'"
            Rpt.DataDefinition.FormulaFields("DataDeXaY").Text = "'" & "De " & DataInicio.ToShortDateString & " até " & DataFim.ToShortDateString & "'"
            ' Without the flag this formula keeps whatever text the report layout defines.
            If _PorDescontarNoVencimento Then
                Rpt.DataDefinition.FormulaFields("PorDescontarVencimento").Text = "' (por descontar em vencimento)'"
            End If

            Rpt.Subreports.Item(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE010'"
            Rpt.Subreports.Item(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola) & " - " & Utils.FazTexto(_EscolaCodigoPostalEscola) & "'"
            Rpt.Subreports.Item(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
            Rpt.Subreports.Item(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
            Rpt.Subreports.Item(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

            Return Rpt.ExportToStream(ExportFormatType.PortableDocFormat)
        End Using
    End Function

    ''' <summary>
    ''' Any recorded error wins: the error popup is shown and no PDF is sent, even if some people
    ''' were printed.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")

            Exit Sub
        End If

        If _ListaPDF.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' All per-person streams are merged into one PDF named after the button text.
            Me.SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), Me.NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
            Me.Cursor = Cursors.Default
            Return
        End If

        Me.Cursor = Cursors.Default
        Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
    End Sub

End Class
