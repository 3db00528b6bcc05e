' Report button that exports the shared SS listing to an Excel download. Print simulates a click
' on cmdReport, so the host's print request and a direct click both run the same handler. That
' handler reads ReportingHelper.Reporting_MenuSS_Listagem and fills an eleven-column table with
' one row per listing line. It then sends the table as "SS.xls".
Imports InovarServices.GLOBAL_
Imports InovarMais.Extensions
Public Class PESSex
    Inherits InovarMais.Core.Web.UserControlBase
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
        Me.cmdReport.PerformClick()
    End Sub
    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        ' A missing or empty listing ends the click silently, before the cursor changes, so no
        ' file is sent.
        If ReportingHelper.Reporting_MenuSS_Listagem Is Nothing OrElse ReportingHelper.Reporting_MenuSS_Listagem.Count = 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim Dt As New DataTable
        Dt.Columns.Add("Taxa")
        Dt.Columns.Add("NISS")
        Dt.Columns.Add("Nome")
        Dt.Columns.Add("Mes Ref. ")
        Dt.Columns.Add("Natureza")
        Dt.Columns.Add("FF")
        Dt.Columns.Add("Remuneração")
        Dt.Columns.Add("Sinal")
        Dt.Columns.Add("Dias")
        Dt.Columns.Add("Registo Manual")
        Dt.Columns.Add("Alteração Manual")

        Dt.AcceptChanges()

        For Each Linha As InovarServices.DALDTOs.DTOLinhaFicheiroSS In ReportingHelper.Reporting_MenuSS_Listagem
            ' Entity and employee rates are summed, rounded to two places by
            ' UtilService.Arredonda, then given a percent sign; for example, 23.75 and 11 give
            ' 34.75 followed by "%".
            Dim Taxa As String = UtilService.Arredonda(Linha.Taxa_Entidade + Linha.Taxa_Funcionario, 2) & "%"
            ' Values follow the column order declared above, and the two manual flags become "S"
            ' or "N".
            Dt.Rows.Add(Taxa, Linha.Numero_SS, Linha.Nome_Beneficiario, Linha.AnoMes_Referencia, Linha.Sigla_NaturezaRemun, Linha.Fonte_Financiamento, Linha.Remuneracao_Final, Linha.Sinal_Remuneracao, Linha.Numero_Dias, If(Linha.Registo_Manual, "S", "N"), If(Linha._AlteracaoManual, "S", "N"))
        Next
        Me.Cursor = Cursors.Default
        Me.SendFile(Dt.ExportToNewByteArrayExcel, "SS.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
    End Sub

End Class
