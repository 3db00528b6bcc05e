' Report button that exports the ADSE listing as an Excel download. Its IAmReportButton properties
' take the short name from the button caption and the long name from its tooltip, and mark the
' report as not GDPR-sensitive. Print and a button click share one path: cmdReport_Click copies
' each listed line into a string-column DataTable and sends it as ADSE.xls.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs
Imports Pessoal.ReportingHelper
Imports Pessoal.UserHelper
Imports Pessoal.Utils

Public Class PEADSEex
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
    ''' Print goes through the button's Click handler, so printing from code and clicking the button
    ''' run the same export.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' A missing or empty listing ends the export silently, with no message and no file.
        If Reporting_MenuADSE_Listagem Is Nothing OrElse Reporting_MenuADSE_Listagem.Count = 0 Then Return

        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        dt.Columns.Add("NUB", GetType(String))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Tipo", GetType(String))
        dt.Columns.Add("Data", GetType(String))
        dt.Columns.Add("FF", GetType(String))
        dt.Columns.Add("Remuneração", GetType(String))
        dt.Columns.Add("Desconto", GetType(String))
        dt.Columns.Add("Contribuição", GetType(String))
        dt.Columns.Add("Registo Manual", GetType(String))
        dt.Columns.Add("Alteração Manual", GetType(String))
        dt.AcceptChanges()

        ' Values are added by position, so their order must match the ten columns above. The two
        ' manual flags become "S" for True and "N" for False.
        For Each _item As DTOLinhaFicheiroADSE In Reporting_MenuADSE_Listagem
            dt.Rows.Add(_item.NUB_Beneficiario, _item.Nome_Beneficiario, _item.Tipo_Movimento, _item.AnoMes_Reporte,
                        _item.Fonte_Financiamento, _item.Remuneracao_Final, _item.Desconto_Final, _item.Contribuicao_Final, If(_item.Registo_Manual, "S", "N"),
                        If(_item._AlteracaoManual, "S", "N"))
        Next

        Me.Cursor = Cursors.Default

        SendFile(dt.ExportToNewByteArrayExcel, "ADSE.xls", DownloadContentType.Excel)

    End Sub

End Class
