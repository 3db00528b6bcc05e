' Builds and downloads a PDF report for the year and month currently selected in ReportingHelper,
' and serves as a report button for IAmReportButton callers. A click checks that year and month
' are set, then opens the EscolherFF dialog and subscribes VerificaImpressao to its PodeImprimir
' event. That handler reads year and month from ReportingHelper again, fetches the rows from
' ImpressoesService for the school and FF value, and passes them to ImprimeMapa. ImprimeMapa fills
' a Crystal report, and the resulting PDF stream is sent as a file, or a message is shown when no
' data exists.
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.Pessoal
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class PE35
    Inherits UserControlBase
    Implements IAmReportButton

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

    Public Sub Print() Implements IAmReportButton.Print
        ' Print goes through the same click path as the on-screen button.
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        Dim Ano As Integer = ReportingHelper.Reporting_MenuADSE_AnoSeleccionado
        Dim Mes As Integer = ReportingHelper.Reporting_MenuADSE_MesSeleccionado

        ' A zero in either value means no selection, so the dialog never opens.
        If Ano = 0 Or Mes = 0 Then
            Utils.MostraMessageBox("Impressões", "Ano/Mês inválido.")
            Exit Sub
        Else
            Dim Form As New EscolherFF
            ' Printing happens only when the dialog raises PodeImprimir, which passes in the FF
            ' value.
            AddHandler Form.PodeImprimir, AddressOf VerificaImpressao
            Form.PopulateForm(Ano, Mes)
            Form.ShowDialog()
        End If
    End Sub

    Private Sub VerificaImpressao(FF As Integer)
        Dim impressoesService = New ImpressoesService()

        Dim Ano As Integer = ReportingHelper.Reporting_MenuADSE_AnoSeleccionado
        Dim Mes As Integer = ReportingHelper.Reporting_MenuADSE_MesSeleccionado
        Dim MesNome As String = Utils.DaNomeMes(Mes, False)

        ' For example, FF = 3 gives the month name followed by " (FF.3)", while FF = 0 leaves the
        ' bare month name.
        If FF <> 0 Then MesNome = MesNome & " (FF." & FF & ")"

        Dim DT As DataTable
        DT = impressoesService.ImprimirMapa035(UserHelper.IDDaEscola, Ano, Mes, FF)
        Dim myStream As IO.Stream

        ' With no rows myStream stays Nothing, which leads to the "no data" message below.
        If DT.Rows.Count <> 0 Then myStream = ImprimeMapa(Ano, MesNome, DT)

        If Not myStream Is Nothing Then
            SendFile(myStream, "RelDescontosADSE.pdf", DownloadContentType.Pdf)
        Else
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

    End Sub

    Private Function ImprimeMapa(Ano As Integer, Mes As String, DT As DataTable) As IO.Stream

        Dim myStream As IO.Stream = Nothing
        Dim tot_EP As Double = 0

        If DT.Rows.Count <> 0 Then
            ' The total is read from the first row only.
            tot_EP = CDbl(DT.Rows(0)("TotalEP"))
        End If

        Using Report As New PE035_Relacao_Descontos_ADSE
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula texts are wrapped in single quotes so that Crystal reads them as string
            ' literals.
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.Database.Tables(0).SetDataSource(DT)

            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            ' The total is rounded to two places and commas become dots so it stays a valid
            ' numeric formula under a decimal-comma culture, e.g. 1234.567 → "1234,57" →
            ' "1234.57".
            Report.DataDefinition.FormulaFields("TotalEP").Text = Replace(Math.Round(tot_EP, 2), ",", ".")
            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE035'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The export runs inside Using so it finishes before the report is disposed, and only
            ' the stream leaves this block.
            myStream = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using

        Return myStream

    End Function

End Class
