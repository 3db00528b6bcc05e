' Provides a report button that produces a PDF of CGA discount data for the year and month held by
' ReportingHelper. A click first checks that both values are non-zero, then opens an EscolherFF
' dialog whose PodeImprimir event calls VerificaImpressao with the chosen FF number.
' VerificaImpressao rereads the year and month, builds the month label and fetches rows from
' ImpressoesService.ImprimirMapa038. When rows exist, it passes them to ImprimeMapa, which fills
' the Crystal report and returns the exported PDF stream. That stream is sent as
' RelDescontosCGA.pdf.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Interfaces

Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared

Imports InovarServices.Pessoal

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarServices.CrystalReportsExtensions

Public Class PE038
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Propriedades"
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
    ''' Because Print simply clicks the button, programmatic printing also validates year and month
    ''' and shows the FF selection dialog.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub
#End Region

#Region "Impressões"
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        'Obtem o ano e mês selecionados no ecrâ (MenuCGA.ascx)
        Dim AnoSeleccionadoCGA As Integer = ReportingHelper.Reporting_MenuCGA_AnoSeleccionado
        Dim MesSeleccionadoCGA As Integer = ReportingHelper.Reporting_MenuCGA_MesSeleccionado

        'Verifica se existe o ano e mês selecionados
        If AnoSeleccionadoCGA = 0 Or MesSeleccionadoCGA = 0 Then
            ' Either value being zero blocks the dialog; the check uses Or, so both values are
            ' always evaluated.
            Utils.MostraMessageBox("Impressões", "Ano/Mês inválido.")
            Exit Sub
        End If

        'Tratar do FF
        Dim _EscolherFF As EscolherFF = New EscolherFF
        ' The handler is attached before the dialog is shown so the PodeImprimir event, carrying
        ' the chosen FF number, reaches VerificaImpressao; nothing in this method prints directly.
        AddHandler _EscolherFF.PodeImprimir, AddressOf Me.VerificaImpressao
        _EscolherFF.PopulateForm(AnoSeleccionadoCGA, MesSeleccionadoCGA)
        _EscolherFF.ShowDialog()
    End Sub

    Private Sub VerificaImpressao(ByVal FF As Integer)
        Dim controller As ImpressoesService = New ImpressoesService()

        'Obtem o ano e mês selecionados no ecrâ (MenuCGA.ascx)
        Dim AnoSeleccionadoCGA As Integer = ReportingHelper.Reporting_MenuCGA_AnoSeleccionado
        ' Year and month are read again from ReportingHelper rather than passed through the
        ' dialog, so they reflect the values held when the event fires.
        Dim MesSeleccionadoCGA As Integer = ReportingHelper.Reporting_MenuCGA_MesSeleccionado

        'Para obter o Mês selecionado a partir do número do mês
        Dim NomeMesSeleccionadoCGA As String = Utils.DaNomeMes(MesSeleccionadoCGA, False)

        ' An FF of zero leaves the plain month name; otherwise the number is appended, so FF 3
        ' gives the month name followed by " (FF.3)".
        If FF <> 0 Then
            NomeMesSeleccionadoCGA &= " (FF." & FF & ")"
        End If

        'Apresenta o Relatório
        Dim DT As DataTable = controller.ImprimirMapa038(UserHelper.IDDaEscola, AnoSeleccionadoCGA, MesSeleccionadoCGA, FF)

        Dim fileclient As IO.Stream = Nothing
        ' ImprimeMapa is skipped for an empty table, leaving fileclient as Nothing, so the message
        ' branch below covers both the no-rows case and the no-stream case.
        If DT.Rows.Count <> 0 Then fileclient = ImprimeMapa(AnoSeleccionadoCGA, NomeMesSeleccionadoCGA, DT)
        If Not fileclient Is Nothing Then
            Me.SendFile(fileclient, "RelDescontosCGA.pdf", DownloadContentType.PDF)
        Else
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If
    End Sub

    Private Function ImprimeMapa(ByVal Ano As Integer, ByVal Mes As String, ByVal DT As DataTable) As IO.Stream
        Dim ReportStream As IO.Stream = Nothing

        'Obtem os Grandes Totais da Tabela
        Dim TotalEP As Double = 0
        Dim TotalDescontoFam As Double = 0

        If DT.Rows.Count <> 0 Then
            ' Grand totals are read only from row 0's TotalEP and TotalDesconto columns; the other
            ' rows are not summed here.
            TotalEP = CDbl(DT.Rows(0)("TotalEP"))
            TotalDescontoFam = CDbl(DT.Rows(0)("TotalDesconto"))
        End If

        Using rpt As New PE091_Relacao_Ficheiro_CGA
            rpt.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            rpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            rpt.Database.Tables(0).SetDataSource(DT)

            ' Year and month label go in as quoted string literals, so the report shows the text
            ' built in VerificaImpressao, including any FF suffix.
            rpt.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"

            ' Totals are unquoted numeric formulas, so the decimal separator must be a period. In
            ' a comma-decimal culture, 1234.567 rounds to 1234.57, CStr gives "1234,57", and
            ' Replace turns it into 1234.57 for Crystal.
            rpt.DataDefinition.FormulaFields("TotalEP").Text = Replace(CStr(Math.Round(TotalEP, 2)), ",", ".") & ""
            rpt.DataDefinition.FormulaFields("Total").Text = Replace(CStr(Math.Round(TotalDescontoFam, 2)), ",", ".") & ""

            'Preenche Cabeçalhos
            rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE038'"
            rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' Export happens inside the Using block while the report object is still alive; the
            ' resulting stream is handed back to the caller.
            ReportStream = rpt.ExportToStream(ExportFormatType.PortableDocFormat)
        End Using

        Return ReportStream
    End Function
#End Region

End Class
