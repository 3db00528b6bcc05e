' A tab that loads the staff counts per category, split by age band and sex, for the current
' school and a chosen year and month. PopulateForm calls the service once and fills three things
' from the same result: the grid, the totals text boxes, and two DataTables kept in fields for
' Excel export. The Excel button asks whether to include the staff list, then sends one of those
' tables as a file. Export only reflects data after PopulateForm has run. Double-clicking a grid
' row opens a dialog with that category's staff, taken from the row's Tag.
Imports i9.Services
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices
Imports System.ComponentModel

Public Class TabQuadro4

    ''' <summary>
    ''' Service instance kept for the life of the tab; only PopulateForm calls it.
    ''' </summary>
    Private sDGAEP As New InovarServices.Pessoal.DGAEPService

    ''' <summary>
    ''' One row per category, rebuilt on each PopulateForm; ImprimeSemFuncionarios exports it.
    ''' </summary>
    Private DTImpressao As New DataTable
    ''' <summary>
    ''' Same columns as DTImpressao plus Processo and Nome, with one row per staff member;
    ''' ImprimeComFuncionarios exports it.
    ''' </summary>
    Private DTImpressaoComFuncionarios As New DataTable

#Region "Populate Form"


    ''' <summary>
    ''' The grid, both export tables and every totals box are rebuilt from a single service result,
    ''' so they always describe the same Ano, Mes and reference date.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer,
                            ByVal DataCessacaoReferencia As Date)

        ' There is no Try block, so an exception from the service leaves the wait cursor set until
        ' the next call resets it.
        Cursor = Cursors.WaitCursor

        ' Emptied first so a repeated call does not pile new rows on top of the previous result.
        DGPessoal.Clear()

        Dim dDataFim As Date
        ' The end date depends only on the month: Mes 10 or 12 gives 31-12 of Ano, Mes 1 or 3
        ' gives 31-12 of Ano - 1, and any other value, including out-of-range months, gives 30-06
        ' of Ano.
        Select Case Mes
            Case 10, 12
                dDataFim = CDateMinha("31-12-" & Ano).Date

            Case 1, 3
                dDataFim = CDateMinha("31-12-" & Ano - 1).Date

            Case Else
                dDataFim = CDateMinha("30-06-" & Ano).Date

        End Select

        '-----------------------------------------
        DTImpressao = New DataTable
        ' Rows.Add below fills columns by position, so this column order must match the argument
        ' order used when adding rows.
        DTImpressao.Columns.Add("Cargo_Carreira_Tipo", GetType(String))

        DTImpressao.Columns.Add("Menos20_M", GetType(Integer))
        DTImpressao.Columns.Add("Menos20_F", GetType(Integer))

        DTImpressao.Columns.Add("20_24_M", GetType(Integer))
        DTImpressao.Columns.Add("20_24_F", GetType(Integer))

        DTImpressao.Columns.Add("25_29_M", GetType(Integer))
        DTImpressao.Columns.Add("25_29_F", GetType(Integer))

        DTImpressao.Columns.Add("30_34_M", GetType(Integer))
        DTImpressao.Columns.Add("30_34_F", GetType(Integer))

        DTImpressao.Columns.Add("35_39_M", GetType(Integer))
        DTImpressao.Columns.Add("35_39_F", GetType(Integer))

        DTImpressao.Columns.Add("40_44_M", GetType(Integer))
        DTImpressao.Columns.Add("40_44_F", GetType(Integer))

        DTImpressao.Columns.Add("45_49_M", GetType(Integer))
        DTImpressao.Columns.Add("45_49_F", GetType(Integer))

        DTImpressao.Columns.Add("50_54_M", GetType(Integer))
        DTImpressao.Columns.Add("50_54_F", GetType(Integer))

        DTImpressao.Columns.Add("55_59_M", GetType(Integer))
        DTImpressao.Columns.Add("55_59_F", GetType(Integer))

        DTImpressao.Columns.Add("60_64_M", GetType(Integer))
        DTImpressao.Columns.Add("60_64_F", GetType(Integer))

        DTImpressao.Columns.Add("65_69_M", GetType(Integer))
        DTImpressao.Columns.Add("65_69_F", GetType(Integer))

        DTImpressao.Columns.Add("Mais70_M", GetType(Integer))
        DTImpressao.Columns.Add("Mais70_F", GetType(Integer))

        DTImpressao.Columns.Add("Total_M", GetType(Integer))
        DTImpressao.Columns.Add("Total_F", GetType(Integer))

        DTImpressao.Columns.Add("Total", GetType(Integer))

        DTImpressao.AcceptChanges()

        '-----------------------------------------
        DTImpressaoComFuncionarios = New DataTable
        ' The first 28 columns repeat DTImpressao exactly, so both exports share the same layout
        ' up to Total.
        DTImpressaoComFuncionarios.Columns.Add("Cargo_Carreira_Tipo", GetType(String))

        DTImpressaoComFuncionarios.Columns.Add("Menos20_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Menos20_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("20_24_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("20_24_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("25_29_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("25_29_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("30_34_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("30_34_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("35_39_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("35_39_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("40_44_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("40_44_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("45_49_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("45_49_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("50_54_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("50_54_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("55_59_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("55_59_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("60_64_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("60_64_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("65_69_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("65_69_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("Mais70_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Mais70_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("Total_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Total_F", GetType(Integer))

        DTImpressaoComFuncionarios.Columns.Add("Total", GetType(Integer))

        ' Filled from each staff entry's NumProc and Nome; these are the only per-person values in
        ' the table.
        DTImpressaoComFuncionarios.Columns.Add("Processo", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Nome", GetType(String))

        DTImpressaoComFuncionarios.AcceptChanges()

        ' The school comes from UserHelper.IDDaEscola rather than a parameter; dDataFim is passed
        ' along with the month and the caller's reference date.
        Dim MapaQuadro4 As List(Of DTOMapaDGAEPQuadro4) = sDGAEP.GetMapaQuadro_4(UserHelper.IDDaEscola, Ano, Mes, dDataFim, DataCessacaoReferencia)

        ' These running sums add up each category's counts and end up in the totals text boxes
        ' beneath the grid.
        Dim _Menos20_M As Integer = 0
        Dim _Menos20_F As Integer = 0

        Dim _2024_M As Integer = 0
        Dim _2024_F As Integer = 0

        Dim _2529_M As Integer = 0
        Dim _2529_F As Integer = 0

        Dim _3034_M As Integer = 0
        Dim _3034_F As Integer = 0

        Dim _3539_M As Integer = 0
        Dim _3539_F As Integer = 0

        Dim _4044_M As Integer = 0
        Dim _4044_F As Integer = 0

        Dim _4549_M As Integer = 0
        Dim _4549_F As Integer = 0

        Dim _5054_M As Integer = 0
        Dim _5054_F As Integer = 0

        Dim _5559_M As Integer = 0
        Dim _5559_F As Integer = 0

        Dim _6064_M As Integer = 0
        Dim _6064_F As Integer = 0

        Dim _6569_M As Integer = 0
        Dim _6569_F As Integer = 0

        Dim _Mais70_M As Integer = 0
        Dim _Mais70_F As Integer = 0

        Dim _Total_M As Integer = 0
        Dim _Total_F As Integer = 0

        Dim _Total As Integer = 0

        ' Each item is one category, carrying its counts per band and sex and its staff list.
        For Each Item As DTOMapaDGAEPQuadro4 In MapaQuadro4

            _Menos20_M += Item.Menos20_M
            _Menos20_F += Item.Menos20_F

            _2024_M += Item.i2024_M
            _2024_F += Item.i2024_F

            _2529_M += Item.i2529_M
            _2529_F += Item.i2529_F

            _3034_M += Item.i3034_M
            _3034_F += Item.i3034_F

            _3539_M += Item.i3539_M
            _3539_F += Item.i3539_F

            _4044_M += Item.i4044_M
            _4044_F += Item.i4044_F

            _4549_M += Item.i4549_M
            _4549_F += Item.i4549_F

            _5054_M += Item.i5054_M
            _5054_F += Item.i5054_F

            _5559_M += Item.i5559_M
            _5559_F += Item.i5559_F

            ' VB names are case-insensitive, so I6064_M is the same property as the i6064_M used
            ' in the Rows.Add calls.
            _6064_M += Item.I6064_M
            _6064_F += Item.I6064_F

            _6569_M += Item.i6569_M
            _6569_F += Item.i6569_F

            _Mais70_M += Item.Mais70_M
            _Mais70_F += Item.Mais70_F

            _Total_M += Item.Total_M
            _Total_F += Item.Total_F

            ' The overall total is summed from each item's Total_Total, not computed from _Total_M
            ' plus _Total_F.
            _Total += Item.Total_Total


            ' Values go into the grid columns by position, from the category name through
            ' Total_Total.
            DGPessoal.Rows.Add(Item.Nome_Categoria,
                               Item.Menos20_M, Item.Menos20_F,
                               Item.i2024_M, Item.i2024_F,
                               Item.i2529_M, Item.i2529_F,
                               Item.i3034_M, Item.i3034_F,
                               Item.i3539_M, Item.i3539_F,
                               Item.i4044_M, Item.i4044_F,
                               Item.i4549_M, Item.i4549_F,
                               Item.i5054_M, Item.i5054_F,
                               Item.i5559_M, Item.i5559_F,
                               Item.i6064_M, Item.i6064_F,
                               Item.i6569_M, Item.i6569_F,
                               Item.Mais70_M, Item.Mais70_F,
                               Item.Total_M, Item.Total_F, Item.Total_Total
                               )

            ' The DTO stays on the row's Tag, so the double-click handler can get the staff list
            ' back even after the grid is re-sorted.
            DGPessoal.LastRow.Tag = Item

            '---------------------------
            DTImpressao.Rows.Add(Item.Nome_Categoria,
                               Item.Menos20_M, Item.Menos20_F,
                               Item.i2024_M, Item.i2024_F,
                               Item.i2529_M, Item.i2529_F,
                               Item.i3034_M, Item.i3034_F,
                               Item.i3539_M, Item.i3539_F,
                               Item.i4044_M, Item.i4044_F,
                               Item.i4549_M, Item.i4549_F,
                               Item.i5054_M, Item.i5054_F,
                               Item.i5559_M, Item.i5559_F,
                               Item.i6064_M, Item.i6064_F,
                               Item.i6569_M, Item.i6569_F,
                               Item.Mais70_M, Item.Mais70_F,
                               Item.Total_M, Item.Total_F, Item.Total_Total
                               )


            '-------------------------------------------------------------
            For Each Func In Item.Lista_Pessoal

                ' Each staff member gets a row that repeats the category's full counts. A category
                ' with an empty Lista_Pessoal gets no row here, though it still appears in
                ' DTImpressao and the grid.
                DTImpressaoComFuncionarios.Rows.Add(Item.Nome_Categoria,
                               Item.Menos20_M, Item.Menos20_F,
                               Item.i2024_M, Item.i2024_F,
                               Item.i2529_M, Item.i2529_F,
                               Item.i3034_M, Item.i3034_F,
                               Item.i3539_M, Item.i3539_F,
                               Item.i4044_M, Item.i4044_F,
                               Item.i4549_M, Item.i4549_F,
                               Item.i5054_M, Item.i5054_F,
                               Item.i5559_M, Item.i5559_F,
                               Item.i6064_M, Item.i6064_F,
                               Item.i6569_M, Item.i6569_F,
                               Item.Mais70_M, Item.Mais70_F,
                               Item.Total_M, Item.Total_F, Item.Total_Total,
                               Func.NumProc, Func.Nome
                               )


            Next

        Next

        ' Only the grid is sorted, by the cargo column; both DataTables keep the order in which
        ' the service returned the items.
        DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), ListSortDirection.Ascending)

        ' Marks the added rows as unchanged once filling is complete.
        DTImpressao.AcceptChanges()
        DTImpressaoComFuncionarios.AcceptChanges()

        ' Integer values are assigned to Text through an implicit conversion to String.
        txtMenos20M.Text = _Menos20_M
        txtMenos20F.Text = _Menos20_F

        txt2024M.Text = _2024_M
        txt2024F.Text = _2024_F

        txt2529M.Text = _2529_M
        txt2529F.Text = _2529_F

        txt3034M.Text = _3034_M
        txt3034F.Text = _3034_F

        txt3539M.Text = _3539_M
        txt3539F.Text = _3539_F

        txt4044M.Text = _4044_M
        txt4044F.Text = _4044_F

        txt4549M.Text = _4549_M
        txt4549F.Text = _4549_F

        txt5054M.Text = _5054_M
        txt5054F.Text = _5054_F

        txt5559M.Text = _5559_M
        txt5559F.Text = _5559_F

        txt6064M.Text = _6064_M
        txt6064F.Text = _6064_F

        txt6569M.Text = _6569_M
        txt6569F.Text = _6569_F

        txtMais70M.Text = _Mais70_M
        txtMais70F.Text = _Mais70_F

        txtTotalM.Text = _Total_M
        txtTotalF.Text = _Total_F

        txtTotal.Text = _Total

        ' Reached only if nothing above threw an exception.
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "Pesquisa"

    ''' <summary>
    ''' Uses CurrentRow rather than the event's row index, and does nothing when no row is selected.
    ''' </summary>
    Private Sub DGPessoal_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) _
     Handles DGPessoal.CellDoubleClick

        If DGPessoal.CurrentRow IsNot Nothing Then

            ' The Tag holds the DTO set while filling the grid; CType fails if a row carries any
            ' other kind of object.
            Dim Dado As DTOMapaDGAEPQuadro4 = CType(DGPessoal.CurrentRow.Tag, DTOMapaDGAEPQuadro4)

            ' lPessoal and nomeCategoria must be set before the dialog's PopulateForm call, which
            ' runs before the dialog is shown.
            Dim form As Pessoal.JRelFuncionarios = New Pessoal.JRelFuncionarios
            form.lPessoal = Dado.Lista_Pessoal
            form.nomeCategoria = Dado.Nome_Categoria
            form.PopulateForm()
            form.ShowDialog()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' The chosen button decides which prepared table is exported: Yes sends the version with staff
    ''' rows, No sends the per-category version.
    ''' </summary>
    Private Sub btExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExcel.Click

        Dim formPergunta As New MyYesOrNoMessageBox
        formPergunta.TituloMensagem = "Ficheiro Excel"
        formPergunta.ConteudoMensagem = "Incluir Listagem de Funcionários/Docentes ?"


        ' The handlers are attached to a new box on each click, so each click triggers only one
        ' export.
        AddHandler formPergunta.BotaoSimClicked, AddressOf ImprimeComFuncionarios
        AddHandler formPergunta.BotaoNaoClicked, AddressOf ImprimeSemFuncionarios

        formPergunta.ShowDialog()

    End Sub

    ''' <summary>
    ''' Exports the table as it stood after the last PopulateForm, so it is out of date if the
    ''' parameters changed without reloading.
    ''' </summary>
    Private Sub ImprimeSemFuncionarios()

        Cursor = Cursors.WaitCursor

        ' Both exports use the same file name and content type; only the source table differs.
        Me.SendFile(DTImpressao.ExportToNewByteArrayExcel, "SIOE_Q4.xls", InovarMais.Core.[Shared].DownloadContentType.Xls)

        Cursor = Cursors.Default

    End Sub

    Private Sub ImprimeComFuncionarios()

        Cursor = Cursors.WaitCursor

        ' The exported rows repeat the category counts on every staff line, so summing a count
        ' column here overstates the totals.
        Me.SendFile(DTImpressaoComFuncionarios.ExportToNewByteArrayExcel, "SIOE_Q4.xls", InovarMais.Core.[Shared].DownloadContentType.Xls)

        Cursor = Cursors.Default

    End Sub

End Class
