' Report button that exports the CGA listing as an Excel download. The IAmReportButton properties
' use the button caption as the short name and its tooltip as the long name, and mark the report
' as not GDPR-sensitive. Print triggers the button click. The click handler turns each listed line
' into a row of a twelve-column string table and sends it as CGA.xls.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs
Imports Pessoal.ReportingHelper
Imports Pessoal.UserHelper
Imports Pessoal.Utils

Public Class PECGAex
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Properties"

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

#End Region

    ''' <summary>
    ''' Calling PerformClick lets Print reuse the click handler instead of repeating the export.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' Nothing is produced when the listing is missing or has no lines, and the user sees no
        ' message.
        If Reporting_MenuCGA_Listagem Is Nothing OrElse Reporting_MenuCGA_Listagem.Count = 0 Then Return

        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        dt.Columns.Add("NCGA", GetType(String))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Código", GetType(String))
        dt.Columns.Add("Data Efeito", GetType(String))
        dt.Columns.Add("Movimento", GetType(String))
        dt.Columns.Add("Dias", GetType(String))
        dt.Columns.Add("FF", GetType(String))
        dt.Columns.Add("Remuneração", GetType(String))
        dt.Columns.Add("Quota", GetType(String))
        dt.Columns.Add("Contribuição", GetType(String))
        dt.Columns.Add("Registo Manual", GetType(String))
        dt.Columns.Add("Alteração Manual", GetType(String))
        dt.AcceptChanges()

        ' Each line becomes one row whose values follow the column order above, from NCGA to
        ' Alteração Manual. The Registo_Manual and _AlteracaoManual flags are written as "S" or
        ' "N".
        For Each _item As DTOLinhaFicheiroCGA In Reporting_MenuCGA_Listagem
            dt.Rows.Add(_item.Numero_CGA, _item.Nome_Beneficiario, _item.Codigo_Situacao, _item.Data_Efeito,
                                        _item.Codigo_Movimento, _item.Numero_Dias, _item.Fonte_Financiamento, _item.Remuneracao_Final,
                                        _item.Quota_Final, _item.Contribuicao_Final, If(_item.Registo_Manual, "S", "N"),
                                        If(_item._AlteracaoManual, "S", "N"))
        Next

        Me.Cursor = Cursors.Default

        SendFile(dt.ExportToNewByteArrayExcel, "CGA.xls", DownloadContentType.Excel)

    End Sub

End Class
