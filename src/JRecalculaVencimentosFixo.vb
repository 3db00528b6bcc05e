Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOsPESSOAL

''' <summary>Review of a salary recalculation: per person, the difference of each month and the total, exportable to Excel.</summary>
Public Class JRecalculaVencimentosFixo
    Inherits FormBase

    Private ReadOnly DGRecalculo As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Private ReadOnly lblTipo As New Label With {.Dock = DockStyle.Top, .Height = 24}
    Private WithEvents btExportar As New Button With {.Text = "Exportar Excel", .Dock = DockStyle.Bottom}
    ''' <summary>
    ''' _Tabela is both the grid's source and what gets exported. _Ficheiro is the download name
    ''' that PopulateForm sets.
    ''' </summary>
    Private ReadOnly _Tabela As New DataTable
    Private _Ficheiro As String = ""

    Public Sub New()
        Width = 900 : Height = 600
        Controls.Add(DGRecalculo) : Controls.Add(lblTipo) : Controls.Add(btExportar)
    End Sub

    ''' <summary>
    ''' This method builds _Tabela's columns, so it runs once per instance and before any export.
    ''' </summary>
    Public Sub PopulateForm(Ano As Integer, Mes As Integer, L As List(Of DTORecalculoVencimento), Titulo As String, TipoCorrecao As String)
        Text = Titulo
        lblTipo.Text = TipoCorrecao & " - " & Utils.DaNomeMes(Mes, False) & " " & Ano
        ' The month is not zero-padded, so month 7 gives a name ending in _7.xls.
        _Ficheiro = "Recalculo_" & Ano & "_" & Mes & ".xls"
        _Tabela.Columns.Add("Processo", GetType(Integer)) : _Tabela.Columns.Add("Nome") : _Tabela.Columns.Add("D/ND")
        _Tabela.Columns.Add("Meses") : _Tabela.Columns.Add("Diferença", GetType(Double))
        For Each v In L
            ' Meses lists each month as "name: difference", joined with "; ", and Diferença is the
            ' sum of those differences. For example, months of 10.5 and -3 give 7.5.
            _Tabela.Rows.Add(v._Processo, v._Nome, v._Docente, String.Join("; ", v._ListaMeses.Select(Function(m) m._NomeMes & ": " & m._ValorDiferenca)),
                             v._ListaMeses.Sum(Function(m) m._ValorDiferenca))
        Next
        DGRecalculo.DataSource = _Tabela
    End Sub

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        ' Exports the same table, including the Meses text, under the name built by PopulateForm.
        SendFile(_Tabela.ExportToNewByteArrayExcel(), _Ficheiro, DownloadContentType.Excel2007)
    End Sub

End Class
