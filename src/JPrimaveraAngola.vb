' Shows one month's pay lines for the current school in a grid, with totals split by currency, and
' offers two Excel downloads. PopulateForm stores the year and month, fetches the lines from
' VencimentosAngolaService and passes them to FillLista. FillLista fills the grid, attaches each
' line's DTO to its row and sums the totals. btExcel_Click reads the rows back through those
' attached DTOs. btPrimavera_Click reuses the stored year and month, so PopulateForm must run
' before either button is used.
Imports System.ComponentModel

Imports Newtonsoft
Imports Newtonsoft.Json

Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources

Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarMais.Core

Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL

Imports i9.Blazor.Gizmox
Imports i9.API

Public Partial Class JPrimaveraAngola
    Inherits FormBase


    Private sVenc As New VencimentosAngolaService
    ''' <summary>
    ''' Both stay 0 until PopulateForm sets them.
    ''' </summary>
    Private _Ano As Integer = 0
    Private _Mes As Integer = 0

    Private Sub FillLista(Lista As List(Of DTOMultiMoedaLinha))


        Me.Cursor = Cursors.WaitCursor

        ' Clearing first stops repeated calls from adding rows on top of the previous month's
        ' rows.
        Me.DGVencimentos.Clear

        Dim vTotalDocentes As Integer = 0
        Dim vTotalFuncionarios As Integer = 0

        Dim vTotalAbonosMT As Double = 0
        Dim vTotalDescontosMT As Double = 0
        Dim vTotalReceberMT As Double = 0

        Dim vTotalAbonosEUR As Double = 0
        Dim vTotalDescontosEUR As Double = 0
        Dim vTotalReceberEUR As Double = 0


        For Each vMultiMoedaLinha In Lista
            Me.DGVencimentos.Rows.Add(vMultiMoedaLinha._Processo, vMultiMoedaLinha._NomeFuncionario, If(vMultiMoedaLinha._Docente, "S", "N"), vMultiMoedaLinha._ValorAbonoOutraMoeda, vMultiMoedaLinha._ValorDescontoOutraMoeda, vMultiMoedaLinha._ValorVencimentoOutraMoeda, vMultiMoedaLinha._SiglaMoeda)
            ' btExcel_Click rebuilds its export from this Tag rather than from the cell values, so
            ' every row must carry its DTO.
            Me.DGVencimentos.LastRow().Tag = vMultiMoedaLinha

            ' Only the exact code "EUR" counts as euro. Any other code, including an empty or
            ' Nothing one, goes to the MT totals. For example, a line with code "EUR" and an abono
            ' of 10.5 adds 10.5 to vTotalAbonosEUR only.
            If vMultiMoedaLinha._SiglaMoeda = "EUR" Then
                vTotalAbonosEUR += vMultiMoedaLinha._ValorAbonoOutraMoeda
                vTotalDescontosEUR += vMultiMoedaLinha._ValorDescontoOutraMoeda
                vTotalReceberEUR += vMultiMoedaLinha._ValorVencimentoOutraMoeda
            Else
                vTotalAbonosMT += vMultiMoedaLinha._ValorAbonoOutraMoeda
                vTotalDescontosMT += vMultiMoedaLinha._ValorDescontoOutraMoeda
                vTotalReceberMT += vMultiMoedaLinha._ValorVencimentoOutraMoeda
            End If

            If vMultiMoedaLinha._Docente Then
                vTotalDocentes += 1
            Else
                vTotalFuncionarios += 1
            End If
        Next

        ' Values are summed unrounded and only the final totals are rounded to two places.
        Me.lblTotalAbonosMT.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(vTotalAbonosMT, 2))
        Me.lblTotalDescontosMT.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(vTotalDescontosMT, 2))
        Me.lblTotalReceberMT.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(vTotalReceberMT, 2))

        Me.lblTotalAbonosEuro.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(vTotalAbonosEUR, 2))
        Me.lblTotalDescontosEuro.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(vTotalDescontosEUR, 2))
        Me.lblTotalReceberEuro.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(vTotalReceberEUR, 2))


        ' Sorting happens after the rows are added and each row keeps its Tag, so the Excel export
        ' later follows this name order.
        Me.DGVencimentos.Sort(Me.DGVencimentos.Columns(dgtNome.Name), ListSortDirection.Ascending)

        Me.lblTotalFuncionarios.Text = "Total de " & vTotalDocentes & " Docentes" & vbNewLine & "Total de " & vTotalFuncionarios & " Funcionários"
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateForm(Ano As Integer, Mes As Integer, Bloqueado As Boolean)

        Me.Cursor = Cursors.WaitCursor

        Me._Ano = Ano
        Me._Mes = Mes

        ' Appending "" turns a Nothing currency code into an empty string.
        Me.lblTotalMT.Text = "Total " & (UserHelper.EscolaMultiMoedaSiglaMoeda & "")

        Me.Text = " VENCIMENTOS " & UCase(Utils.DaNomeMes(Me._Mes, False)) & "/" & Me._Ano & If(Bloqueado, " (Mês Bloqueado)", "")

        Dim ListaMultiMoeda As List(Of DTOMultiMoedaLinha) = sVenc.GetVencimentosMultiMoedaLinhas(Me._Ano, Me._Mes, UserHelper.IDDaEscola, UserHelper.EscolaMultiMoedaSiglaMoeda)

        Me.FillLista(ListaMultiMoeda)

        ' The button shows whenever the month has lines. It does not check for data to download,
        ' so btPrimavera_Click handles the empty case itself.
        Me.btPrimavera.Visible = ListaMultiMoeda.Count > 0

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        dt.Columns.Add("Processo", GetType(String))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Docente", GetType(String))
        dt.Columns.Add("Abonos", GetType(String))
        dt.Columns.Add("Descontos", GetType(String))
        dt.Columns.Add("Receber", GetType(String))
        dt.Columns.Add("Moeda", GetType(String))
        dt.AcceptChanges()
        Dim vRow As DataGridViewRow
        Dim vDTOMultiMoedaLinha As DTOMultiMoedaLinha
        ' Rows are read in their current display order, so the export matches any sort the grid
        ' shows.
        For Each vRow In Me.DGVencimentos.Rows
            vDTOMultiMoedaLinha = vRow.Tag
            ' The amounts go through CStr, so they are written as text formatted for the current
            ' culture rather than as numbers.
            dt.Rows.Add(vDTOMultiMoedaLinha._Processo, vDTOMultiMoedaLinha._NomeFuncionario, If(vDTOMultiMoedaLinha._Docente, "S", "N"), CStr(vDTOMultiMoedaLinha._ValorAbonoOutraMoeda), CStr(vDTOMultiMoedaLinha._ValorDescontoOutraMoeda), CStr(vDTOMultiMoedaLinha._ValorVencimentoOutraMoeda), vDTOMultiMoedaLinha._SiglaMoeda)
        Next
        dt.AcceptChanges()
        Me.SendFile(dt.ExportToNewByteArrayExcel2007(), "Vencimentos.xlsx", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btPrimavera_Click(sender As Object, e As EventArgs) Handles btPrimavera.Click
        Me.Cursor = Cursors.WaitCursor
        Dim vPrimavera As New PrimaveraService
        Dim vdt As DataTable = vPrimavera.GetDadosEnviadosPrimaveraParaExcel(Me._Ano, Me._Mes)
        ' The cursor is reset before the message and the early return; otherwise the wait cursor
        ' would stay on.
        If vdt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Aviso", "Não existem dados")
            Return
        End If
        Me.SendFile(vdt.ExportToNewByteArrayExcel(), "DadosCegid.xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default

    End Sub


End Class
