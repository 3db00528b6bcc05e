' Builds a report button control that lets the user pick staff members and then produces a dated
' staff list as a Crystal Reports PDF or Excel download. A click, or a call to Print, opens a
' selection dialog. When the dialog raises its print event, VerificaTipoMapa chooses the teaching
' or non-teaching generator, feeds it the session's school details and sends the resulting stream
' to the browser. Each generator fetches rows from ImpressoesService and returns Nothing when
' there are none; otherwise it fills the main report and two subreports and exports them.
Imports InovarMais.Recaptcha.WebGui
Imports Telerik.Reporting.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports Telerik.Analytics
Imports InovarServices.Pessoal
Imports System.IO
Imports CrystalDecisions.Shared
Imports Gizmox.WebGUI.Forms

Public Class PE077
	Inherits InovarMais.Core.Web.UserControlBase
	Implements IAmReportButton

	Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
		Get
			' The long name is read from the tooltip on cmdReport, so editing that tooltip changes
			' what callers of the interface see.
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
			' Não foi validado
			Return False
		End Get
	End Property

	Public Sub Print() Implements IAmReportButton.Print
		' Programmatic printing goes through the click handler, so it opens the same selection
		' dialog as a user click.
		cmdReport.PerformClick()
	End Sub

	Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

		Dim idFuncionario As Integer = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc

		Dim frm As New EscolherFuncionariosAntiguidade With {.idFuncionario = idFuncionario}
		' The handler must be attached before ShowDialog, because the dialog reports the chosen
		' staff keys and option flags only through this event. VerificaTipoMapa does all
		' generation and sending.
		AddHandler frm.PodeImprimirListaAntiguidade, AddressOf VerificaTipoMapa
        ' PopulateForm runs after the initializer has set idFuncionario, so the dialog can use
        ' that value while filling itself.
        frm.PopulateForm()
		frm.ShowDialog()

	End Sub

    Private Sub VerificaTipoMapa(ByVal PessoalDocente As Boolean, ByVal L As List(Of Int32), ByVal ComRegistoBiografico As Boolean, ByVal ImpExcel As Boolean, ByVal ValidarDataEntradaEscola As Boolean)

        Dim m As IO.Stream = Nothing
        If PessoalDocente Then
            ' Teaching staff are dated from the academic year text, and non-teaching staff from
            ' the active civil year. ComRegistoBiografico only affects the teaching branch.
            m = GeraMapaPessoalDocente(L, ComRegistoBiografico, ImpExcel, UserHelper.AnoLectivoTexto, UserHelper.LogotiposRelatoriosDataTable, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EscolaMoradaEscola, UserHelper.EscolaCodigoPostalEscola, UserHelper.EscolaTelefoneEscola, UserHelper.EscolaFaxEscola, UserHelper.EscolaEmailEscola, ValidarDataEntradaEscola)
        Else
            m = GeraMapaPessoalNaoDocente(L, ImpExcel, UserHelper.AnoCivilAtivoNaSessao, UserHelper.LogotiposRelatoriosDataTable, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EscolaMoradaEscola, UserHelper.EscolaCodigoPostalEscola, UserHelper.EscolaTelefoneEscola, UserHelper.EscolaFaxEscola, UserHelper.EscolaEmailEscola, ValidarDataEntradaEscola)
        End If

        If m Is Nothing Then
            ' The generators leave the wait cursor set when they find no rows, so it is restored
            ' here before the message.
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            Return
        Else
            If ImpExcel Then
                ' The file extension and content type follow ImpExcel, matching the export format
                ' the generator chose from the same flag.
                MyBase.SendFile(m, If(PessoalDocente, "ListaAntiguidadeDocentes.xls", "ListaAntiguidadeNaoDocentes.xls"), InovarMais.Core.Shared.DownloadContentType.Excel)
            Else
                MyBase.SendFile(m, If(PessoalDocente, "ListaAntiguidadeDocentes.pdf", "ListaAntiguidadeNaoDocentes.pdf"), InovarMais.Core.Shared.DownloadContentType.PDF)
            End If
        End If

    End Sub

    Public Function GeraMapaPessoalDocente(ByVal ListaPKPessoal As List(Of Int32), ByVal ComRegistoBiografico As Boolean, ByVal ImpExcel As Boolean, ByVal AnoLectivoTexto As String, ByVal LogotiposRelatoriosDataTable As System.Data.DataTable, ByVal EscolaNomeEscolaImpressao As String, ByVal EscolaMoradaEscola As String, ByVal EscolaCodigoPostalEscola As String, ByVal EscolaTelefoneEscola As String, ByVal EscolaFaxEscola As String, ByVal EscolaEmailEscola As String, ByVal ValidarDataEntradaEscola As Boolean) As IO.Stream

        Me.Cursor = Cursors.WaitCursor
        Dim Retorno As IO.Stream = Nothing

        Dim _ImpressoesService As New ImpressoesService

        Dim DataAntiguidade As Date
        Dim TextoAnoLectivoComRegistoBiografico As String = ""

        ' The cutoff is 31 August of the year in the first four characters, so "2023/2024" gives
        ' 31/08/2023. CInt throws if those characters are not digits.
        DataAntiguidade = New Date(CInt(Mid(AnoLectivoTexto, 1, 4)), 8, 31)
        If ComRegistoBiografico Then
            ' The value is the previous year plus the third and fourth characters: "2023/2024"
            ' becomes 2022 & "/" & "23", which is "2022/23". Without the option, an empty string
            ' is passed.
            TextoAnoLectivoComRegistoBiografico = (CInt(Mid(AnoLectivoTexto, 1, 4)) - 1) & "/" & Mid(AnoLectivoTexto, 3, 2)
        End If
        Dim DataTableFinal As System.Data.DataTable = _ImpressoesService.PrintMapa077_Docente(DataAntiguidade, ListaPKPessoal, TextoAnoLectivoComRegistoBiografico, ValidarDataEntradaEscola)
        ' No rows means no report. The caller treats Nothing as "no data", and the cursor is still
        ' set to wait at this point.
        If DataTableFinal.Rows.Count = 0 Then
            Return Nothing
        End If

        Using MyReport As New PE077_ListaAntiguidade_PessoalDocente
            ' Subreport 0 takes the logo table and the school name. Subreport 1 takes the module
            ' code and contact details. Formula values are Crystal string literals, so each text
            ' is wrapped in single quotes after passing through Utils.FazTexto.
            MyReport.Subreports(0).Database.Tables(0).SetDataSource(LogotiposRelatoriosDataTable)
            MyReport.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(EscolaNomeEscolaImpressao) & "'"
            MyReport.Database.Tables(0).SetDataSource(DataTableFinal)

            ' The date text uses the current culture's short date pattern.
            MyReport.DataDefinition.FormulaFields("Data").Text = "'" & DataAntiguidade.ToShortDateString & "'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE077'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(EscolaMoradaEscola) & " - " & Utils.FazTexto(EscolaCodigoPostalEscola) & "'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(EscolaTelefoneEscola) & "'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(EscolaFaxEscola) & "'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(EscolaEmailEscola) & "'"
            ' The stream is exported inside the Using block, so the report document is disposed
            ' only after export.
            Retorno = MyReport.ExportToStream(If(ImpExcel, ExportFormatType.Excel, ExportFormatType.PortableDocFormat))
        End Using

        Me.Cursor = Cursors.Default
        Return Retorno
    End Function

    Public Function GeraMapaPessoalNaoDocente(ByVal ListaPKPessoal As List(Of Int32), ByVal ImpExcel As Boolean, ByVal AnoCivilAtivoNaSessao As Integer, ByVal LogotiposRelatoriosDataTable As System.Data.DataTable, ByVal EscolaNomeEscolaImpressao As String, ByVal EscolaMoradaEscola As String, ByVal EscolaCodigoPostalEscola As String, ByVal EscolaTelefoneEscola As String, ByVal EscolaFaxEscola As String, ByVal EscolaEmailEscola As String, ByVal ValidarDataEntradaEscola As Boolean) As IO.Stream

        Me.Cursor = Cursors.WaitCursor
        Dim Retorno As IO.Stream = Nothing

        Dim _ImpressoesService As New ImpressoesService

        ' The non-teaching cutoff is 31 December of the civil year, for example 2024 gives
        ' 31/12/2024. There is no biographical-year label in this branch.
        Dim DataAntiguidade As Date = New Date(AnoCivilAtivoNaSessao, 12, 31)

        Dim DataTableFinal As System.Data.DataTable = _ImpressoesService.PrintMapa077_NaoDocente(DataAntiguidade, ListaPKPessoal, ValidarDataEntradaEscola)
        If DataTableFinal.Rows.Count = 0 Then
            Return Nothing
        End If

        ' A different report class is filled through the same subreport indexes and formula field
        ' names as the teaching generator.
        Using MyReport As New PE078_ListaAntiguidade_PessoalNaoDocente
            MyReport.Subreports(0).Database.Tables(0).SetDataSource(LogotiposRelatoriosDataTable)
            MyReport.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(EscolaNomeEscolaImpressao) & "'"
            MyReport.Database.Tables(0).SetDataSource(DataTableFinal)

            ' CStr of a midnight Date yields only the date, in the current culture's short format,
            ' so this matches the teaching version's text.
            MyReport.DataDefinition.FormulaFields("Data").Text = "'" & CStr(DataAntiguidade) & "'"
            ' Both generators stamp the footer with the same module code.
            MyReport.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE077'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(EscolaMoradaEscola) & " - " & Utils.FazTexto(EscolaCodigoPostalEscola) & "'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(EscolaTelefoneEscola) & "'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(EscolaFaxEscola) & "'"
            MyReport.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(EscolaEmailEscola) & "'"
            Retorno = MyReport.ExportToStream(If(ImpExcel, ExportFormatType.Excel, ExportFormatType.PortableDocFormat))
        End Using

        Me.Cursor = Cursors.Default
        Return Retorno
    End Function

End Class
