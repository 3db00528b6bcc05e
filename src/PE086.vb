' Builds a holiday-map report for non-teaching staff when the report button is clicked, either as
' Crystal Reports documents (a detail map plus a summary) or as an Excel sheet. The click handler
' copies session and school data into fields and opens a selection dialog. When that dialog raises
' PodeImprimir, GeraMapa stores the chosen options and starts a background task: ConstroiMapa or
' ConstroiMapaExcel. Each background worker stores any exception text in _ErroBarraProgresso
' instead of throwing. Its completion method (MostraResultados or MostraResultadosExcel) checks
' that text before sending the file or showing a no-data message. _LPDF carries the exported
' streams from ConstroiMapa to MostraResultados, which disposes them after sending.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports System.IO
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports CrystalDecisions.Shared

Public Class PE086
    Inherits UserControlBase
    Implements Pessoal.IAmReportButton

#Region "VARIAVEIS"
    Private _anoCivil As Integer = 0
    Private _LogotiposRelatoriosDataTable As DataTable = New DataTable

    'Dados Escola
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""

    ''' <summary>
    ''' Exported report streams for the current run: cleared on each click, filled by ConstroiMapa
    ''' in detail-then-summary order, and disposed by MostraResultados after sending.
    ''' </summary>
    Private _LPDF As List(Of IO.Stream) = New List(Of IO.Stream)
    Private _IDCategoria As Integer = 0
    Private _NomeCategoria As String = ""
    Private _NomeEscola As String = ""
    ''' <summary>
    ''' Empty means the last background task succeeded; otherwise it holds the exception text, and
    ''' the completion methods show it instead of any output.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private _PKEscolaImpressao As Integer = 0

    Private _ImpWord As Boolean = False
    Private _MostraAssinatura As Boolean = False
    Private _Cargo As String = ""
    Private _NomeDetentorCargo As String = ""
    ''' <summary>
    ''' Excel bytes from the last Excel run; Nothing or zero length is treated as no data.
    ''' </summary>
    Private _ResultExcel As Byte() = Nothing
    ''' <summary>
    ''' True when the dialog chose the with-absences Excel option; passed to the Excel service as
    ''' its filter flag.
    ''' </summary>
    Private _ImpExcelSoComFaltas As Boolean = True
    Private _EscolaMocambique As Boolean = False
    Private _IncluirPedidosFerias As Boolean = False
#End Region

#Region "PROPRIEDADES"
    ''' <summary>
    ''' The long report name is the tooltip text of cmdReport, so both stay in one place on the
    ''' designer control.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements Pessoal.IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements Pessoal.IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements Pessoal.IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' Lets a caller start the same flow as a user click by raising cmdReport's Click event.
    ''' </summary>
    Public Sub Print() Implements Pessoal.IAmReportButton.Print
        Me.cmdReport.PerformClick()

    End Sub

#End Region

#Region "FILTRAR DADOS e Gerar PROPRIAMENTE AS TOOLS (que cham as funcões de imprimir"

    ''' <summary>
    ''' Session and school values are copied into fields here, so GeraImpressao and the background
    ''' workers read these fields rather than UserHelper while they run.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        Dim result As Integer = Pessoal.ReportingHelper.Reporting_PK_Pessoal_ListaPessoal

        _anoCivil = UserHelper.AnoCivilAtivoNaSessao
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola

        ' Prefixes the feminine article "A " when the executive-body type is "F", otherwise "O ",
        ' then appends the name GetNomeOrgaoGestaoMas_Fem returns for that feminine flag.
        _Cargo = If(UserHelper.EscolaSexoTipoOrgaoExecutivo = "F", "A ", "O ") & Pessoal.Utils.GetNomeOrgaoGestaoMas_Fem(UserHelper.EscolaSexoTipoOrgaoExecutivo = "F", UserHelper.EscolaNomeTipoOrgaoExecutivo)
        _NomeDetentorCargo = UserHelper.EscolaNomePresidente
        _EscolaMocambique = UserHelper.EscolaMultiMoeda

        ' Drops streams left from a previous run before the dialog can start a new one.
        _LPDF.Clear()

        Dim frm As New EscolherDadosP086
        ' GeraMapa is called when this dialog raises PodeImprimir, with the options chosen in it.
        AddHandler frm.PodeImprimir, AddressOf GeraMapa

        frm.PopulateForm(False, True)

        frm.ShowDialog()

    End Sub


    ''' <summary>
    ''' Stores the dialog's choices in fields for the worker. Either Excel flag selects the Excel
    ''' path. The filter is ImpExcelComFaltas alone: with-absences only gives True, and all-staff
    ''' only gives False. With neither flag set, the Crystal path runs.
    ''' </summary>
    Private Sub GeraMapa(ByVal PKEscola As Integer, ByVal NomeEscola As String, ByVal IDCategoria As Integer, ByVal NomeCategoria As String, _
                         ByVal ImpWord As Boolean, ByVal MostraAssinatura As Boolean, ByVal ImpExcelComFaltas As Boolean, ByVal ImpExcelTodosFuncionarios As Boolean, _
                         ByVal IncluirPedidosFerias As Boolean)

        _PKEscolaImpressao = PKEscola
        _NomeEscola = NomeEscola
        _IDCategoria = IDCategoria
        _NomeCategoria = NomeCategoria
        _ErroBarraProgresso = ""
        _ImpWord = ImpWord
        _MostraAssinatura = MostraAssinatura
        _IncluirPedidosFerias = IncluirPedidosFerias

        If ImpExcelComFaltas OrElse ImpExcelTodosFuncionarios Then
            Me.Cursor = Cursors.Default
            _ImpExcelSoComFaltas = ImpExcelComFaltas
            _ErroBarraProgresso = ""
            ' The first delegate runs as the background work and the second runs when it reports
            ' finished.
            Me.StartAsyncTask(AddressOf ConstroiMapaExcel, AddressOf MostraResultadosExcel, 300, "", Nothing)
        Else
            Me.StartAsyncTask(AddressOf ConstroiMapa, AddressOf MostraResultados, 300, "", Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Expects the service to return at least two tables: index 0 feeds the detail layout and index
    ''' 1 the summary. Any failure, including a missing table, is caught, and Finally marks the task
    ''' finished so MostraResultados still runs.
    ''' </summary>
    Private Sub ConstroiMapa()

        Try

            Dim DSRelatorios As List(Of DataTable) = (New InovarServices.Pessoal.ImpressoesService).PrintMapa086(_anoCivil, _IDCategoria, _PKEscolaImpressao, New List(Of Integer), False, _EscolaMocambique, #1/1/1900#, #1/1/1900#, "", _IncluirPedidosFerias)

            ' Detail is added before the summary, so the merged PDF or zip lists the detail map
            ' first.
            Dim ST As System.IO.Stream = GeraImpressao(DSRelatorios(0), False)
            If Not ST Is Nothing Then
                _LPDF.Add(ST)
            End If

            Dim ST_Resumo As System.IO.Stream = GeraImpressao(DSRelatorios(1), True)
            If Not ST_Resumo Is Nothing Then
                _LPDF.Add(ST_Resumo)
            End If

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try

    End Sub

    ''' <summary>
    ''' _ResultExcel is reset first, so a failed call leaves Nothing rather than bytes from an
    ''' earlier run.
    ''' </summary>
    Private Sub ConstroiMapaExcel()
        Try
            _ResultExcel = Nothing
            Dim DT_Excel As DataTable = (New InovarServices.Pessoal.FaltasServiceNew).MapaFeriasExcel_NaoDocente(_anoCivil, _IDCategoria, _PKEscolaImpressao, _ImpExcelSoComFaltas, _EscolaMocambique, _IncluirPedidosFerias)
            _ResultExcel = DT_Excel.ExportToNewByteArrayExcel

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try
    End Sub

    ''' <summary>
    ''' Resumo picks the layout: the summary report (the V2 class when holiday requests are
    ''' included) or PE087_MapaFeriasND for the detail. In both, subreport 0 gets the logos and
    ''' print name, the main report gets the data and formula fields, and subreport 1 gets the
    ''' module code and contact details. Text values are wrapped in single quotes so Crystal reads
    ''' them as string literals. Returning inside Using disposes the report document after the
    ''' export.
    ''' </summary>
    Private Function GeraImpressao(ByVal DT As DataTable, ByVal Resumo As Boolean) As System.IO.Stream
        If Resumo Then

            Dim cr As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
            If _IncluirPedidosFerias Then
                cr = New PE086_MapaFeriasNDResumo_V2
            Else
                cr = New PE086_MapaFeriasNDResumo()
            End If

            Using cr
                cr.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
                cr.Subreports(0).DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & Pessoal.Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

                cr.Database.Tables(0).SetDataSource(DT) '-- Carrega tabelas do CR c. os DataTables correspondentes
                cr.DataDefinition.FormulaFields.Item("TipoCategoria").Text = "'" & Pessoal.Utils.FazTexto(_NomeCategoria) & "'"
                cr.DataDefinition.FormulaFields.Item("AnoLista").Text = "'" & _anoCivil & "'"
                ' With no school name chosen, the summary title shows "Resumo".
                cr.DataDefinition.FormulaFields.Item("Escola").Text = "'" & Pessoal.Utils.FazTexto(If(_NomeEscola = "", "Resumo", _NomeEscola)) & "'"


                cr.Subreports(1).DataDefinition.FormulaFields.Item("NomeMod").Text = "'PE086'"
                ' Address and postal code are joined with " - ", e.g. "A" and "B" give "A - B".
                cr.Subreports(1).DataDefinition.FormulaFields.Item("MoradaEscola").Text = "'" & Pessoal.Utils.FazTexto(_EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola) & "'"
                cr.Subreports(1).DataDefinition.FormulaFields.Item("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
                cr.Subreports(1).DataDefinition.FormulaFields.Item("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
                cr.Subreports(1).DataDefinition.FormulaFields.Item("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

                If _ImpWord Then
                    Return cr.ExportToStream(ExportFormatType.WordForWindows)
                Else
                    Return cr.ExportToStream(ExportFormatType.PortableDocFormat)
                End If

            End Using

        Else
            Using cr As New PE087_MapaFeriasND
                cr.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
                cr.Subreports(0).DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & Pessoal.Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

                cr.Database.Tables(0).SetDataSource(DT) '-- Carrega tabelas do CR c. os DataTables correspondentes
                cr.DataDefinition.FormulaFields.Item("TipoCategoria").Text = "'" & Pessoal.Utils.FazTexto(_NomeCategoria) & "'"
                cr.DataDefinition.FormulaFields.Item("AnoLista").Text = "'" & _anoCivil & "'"
                cr.DataDefinition.FormulaFields.Item("Escola").Text = "'" & Pessoal.Utils.FazTexto(_NomeEscola) & "'"
                ' A Boolean concatenated with "" yields True or False with no quotes, so the
                ' formula reads it as a boolean rather than a string.
                cr.DataDefinition.FormulaFields.Item("MostraAssinatura").Text = _MostraAssinatura & ""
                cr.DataDefinition.FormulaFields.Item("Cargo").Text = "'" & Pessoal.Utils.FazTexto(_Cargo) & "'"
                cr.DataDefinition.FormulaFields.Item("NomeDetentorCargo").Text = "'" & Pessoal.Utils.FazTexto(_NomeDetentorCargo) & "'"

                cr.DataDefinition.FormulaFields.Item("IncluiPedidoFerias").Text = _IncluirPedidosFerias & ""

                cr.Subreports(1).DataDefinition.FormulaFields.Item("NomeMod").Text = "'PE086'"
                cr.Subreports(1).DataDefinition.FormulaFields.Item("MoradaEscola").Text = "'" & Pessoal.Utils.FazTexto(_EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola) & "'"
                cr.Subreports(1).DataDefinition.FormulaFields.Item("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
                cr.Subreports(1).DataDefinition.FormulaFields.Item("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
                cr.Subreports(1).DataDefinition.FormulaFields.Item("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"


                If _ImpWord Then
                    Return cr.ExportToStream(ExportFormatType.WordForWindows)
                Else
                    Return cr.ExportToStream(ExportFormatType.PortableDocFormat)
                End If
            End Using
        End If


    End Function

    ''' <summary>
    ''' Error text takes priority over any streams. With no streams, a no-data message is shown. In
    ''' Word mode, one stream is sent as a .doc and several are zipped as .doc entries. In PDF mode,
    ''' all streams are merged into one PDF.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _LPDF.Count = 0 Then
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir")
            Else
                Me.Cursor = Cursors.WaitCursor

                '------------imprime---
                If _ImpWord Then

                    If _LPDF.Count = 1 Then
                        ' When both detail and summary export, the count is 2 and the zip branch
                        ' is taken.
                        Me.SendFile(_LPDF(0), NomeReduzidoRelatorio & ".doc", InovarMais.Core.Shared.DownloadContentType.Word)
                    Else
                        Me.SendFile(InovarServices.Zip.CompressStreamsToByteArray(_LPDF, ".doc"), NomeReduzidoRelatorio & ".zip", InovarMais.Core.Shared.DownloadContentType.Word)
                    End If
                Else
                    Me.SendFile(Utils.JuntarVariosPDFsNumSo(Me, _LPDF), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
                End If

                ' The streams are disposed only after SendFile has used them; _LPDF still holds
                ' the disposed streams until the next click clears it.
                For Each s In _LPDF
                    s.Dispose()
                Next
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same order as MostraResultados: error text first, then Nothing or zero bytes gives a no-data
    ''' message, otherwise the bytes are sent under a fixed .xls name.
    ''' </summary>
    Private Sub MostraResultadosExcel()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ResultExcel Is Nothing OrElse _ResultExcel.Count = 0 Then
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não existem dados para gerar")
            Else
                Me.Cursor = Cursors.WaitCursor
                Me.SendFile(_ResultExcel, "MapaFeriasNaoDocentes.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

#End Region


End Class
