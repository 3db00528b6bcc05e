' Loads one of three per-category tables of staff counts, money totals and hours for the current
' school, year and month, shows them in a grid with column totals, and exports them to Excel.
' PopulateForm must run first: it chooses the service call and file name from TipoQuadro, fills
' the grid and rebuilds both DataTables that the export handlers read later. Double-clicking a row
' opens a staff list taken from the DTO in that row's Tag. The Excel button asks whether to
' include staff and sends the matching table under the file name set by the last load.
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports RGPD_UI
Imports InovarMais.Core.Shared

Public Class TabQuadro31
    Inherits InovarMais.Core.Web.UserControlBase


    Private sDGAEP As New DGAEPService
    ''' <summary>
    ''' One row per category with raw, unformatted numbers; exported when the user declines the
    ''' staff listing.
    ''' </summary>
    Private DTImpressao As New DataTable
    ''' <summary>
    ''' One row per employee, with that employee's category values repeated on each row; exported
    ''' when the user accepts the staff listing.
    ''' </summary>
    Private DTImpressaoComFuncionarios As New DataTable
    ''' <summary>
    ''' Set only by PopulateForm for TipoQuadro 1 to 3; stays "" until then and keeps its previous
    ''' value for any other TipoQuadro.
    ''' </summary>
    Dim NomeFicheiro As String = ""

    Public Sub PopulateForm(ByVal Ano As Integer, Mes As Integer, TipoQuadro As Integer)

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Money values use two decimals from 2014 onward. For Ano 2013, Decimais stays 0, grid
        ' cells hold the raw doubles and the money totals are rounded to whole numbers; for Ano
        ' 2014 the cells hold two-decimal text.
        Dim Decimais As Integer = 0
        If Ano >= 2014 Then
            Decimais = 2
        End If

        DGPessoal.Clear()

        Dim lQuadro = New List(Of DTOMapaDGAEPQuadro31)

        ' Any other TipoQuadro leaves lQuadro empty, so the grid is empty, every total is 0 and
        ' both tables have columns but no rows.
        Select Case TipoQuadro
            Case 1
                lQuadro = sDGAEP.GetMapaQuadro3_1(UserHelper.IDDaEscola, Ano, Mes)
                NomeFicheiro = "SIOE_Q3_1.xls"
            Case 2
                lQuadro = sDGAEP.GetMapaQuadro3_2(UserHelper.IDDaEscola, Ano, Mes)
                NomeFicheiro = "SIOE_Q3_2.xls"
            Case 3
                lQuadro = sDGAEP.GetMapaQuadro3_3(UserHelper.IDDaEscola, Ano, Mes)
                NomeFicheiro = "SIOE_Q3_3.xls"
        End Select

        'Esquema para Guardar os Dados
        DTImpressao = New DataTable
        ' Column order matches the grid columns. The Double columns always receive raw values,
        ' whatever Decimais is.
        DTImpressao.Columns.Add("Cargo_Carreira_Tipo", GetType(String))
        DTImpressao.Columns.Add("Numero_Funcionarios", GetType(Integer))
        DTImpressao.Columns.Add("Remuneracao_Base", GetType(Double))
        DTImpressao.Columns.Add("SFN", GetType(Double))
        DTImpressao.Columns.Add("Sub_Refeicao", GetType(Double))
        DTImpressao.Columns.Add("Supl_Remun_Regular", GetType(Double))
        DTImpressao.Columns.Add("Trabalho_Supl", GetType(Double))
        DTImpressao.Columns.Add("Outros_Supl", GetType(Double))
        DTImpressao.Columns.Add("Horas_Remun", GetType(Double))
        DTImpressao.Columns.Add("Horas_Supl", GetType(Double))
        DTImpressao.AcceptChanges()

        'Esquema para Guardar os Dados - COM Funcionários
        DTImpressaoComFuncionarios = New DataTable
        DTImpressaoComFuncionarios.Columns.Add("Cargo_Carreira_Tipo", GetType(String))
        DTImpressaoComFuncionarios.Columns.Add("Numero_Funcionarios", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Remuneracao_Base", GetType(Double))
        DTImpressaoComFuncionarios.Columns.Add("SFN", GetType(Double))
        DTImpressaoComFuncionarios.Columns.Add("Sub_Refeicao", GetType(Double))
        DTImpressaoComFuncionarios.Columns.Add("Supl_Remun_Regular", GetType(Double))
        DTImpressaoComFuncionarios.Columns.Add("Trabalho_Supl", GetType(Double))
        DTImpressaoComFuncionarios.Columns.Add("Outros_Supl", GetType(Double))
        DTImpressaoComFuncionarios.Columns.Add("Horas_Remun", GetType(Double))
        DTImpressaoComFuncionarios.Columns.Add("Horas_Supl", GetType(Double))
        ' Processo and Nome follow the ten category columns, so both export tables share their
        ' first ten columns.
        DTImpressaoComFuncionarios.Columns.Add("Processo", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Nome", GetType(String))
        DTImpressaoComFuncionarios.AcceptChanges()

        Dim Total_Func As Integer = 0
        Dim Total_RemunBase As Double = 0
        Dim Total_SFN As Double = 0
        Dim Total_SubRefeicao As Double = 0
        Dim Total_SuplRemunRegul As Double = 0
        Dim Total_RemunTrabSupl As Double = 0
        Dim Total_OutrosSupl As Double = 0
        Dim Total_HorasRemun As Double = 0
        Dim Total_HorasSupl As Double = 0


        ' Colocar Dados na Tabela
        For Each oItem As DTOMapaDGAEPQuadro31 In lQuadro

            ' Totals are summed from the raw, unrounded values; rounding is applied only when they
            ' are written to the text boxes.
            Total_Func += oItem.Numero_Func
            Total_RemunBase += oItem.Total_RemunBase
            Total_SFN += oItem.Total_SFN
            Total_SubRefeicao += oItem.Total_SubRefeicao
            Total_SuplRemunRegul += oItem.Total_SuplRemunRegul
            Total_RemunTrabSupl += oItem.Total_RemunTrabSupl
            Total_OutrosSupl += oItem.Total_OutrosSupl
            Total_HorasRemun += oItem.Total_HorasRemun
            Total_HorasSupl += oItem.Total_HorasSupl

            ' IIf evaluates both branches on every call, so FormatarTexto2CasaDecimais always runs
            ' even when its result is discarded. The two hour columns are never formatted.
            DGPessoal.Rows.Add(New Object() {oItem.Nome_Categoria,
                                             oItem.Numero_Func,
                                             IIf(Decimais > 0, Utils.FormatarTexto2CasaDecimais(oItem.Total_RemunBase), oItem.Total_RemunBase),
                                             IIf(Decimais > 0, Utils.FormatarTexto2CasaDecimais(oItem.Total_SFN), oItem.Total_SFN),
                                             IIf(Decimais > 0, Utils.FormatarTexto2CasaDecimais(oItem.Total_SubRefeicao), oItem.Total_SubRefeicao),
                                             IIf(Decimais > 0, Utils.FormatarTexto2CasaDecimais(oItem.Total_SuplRemunRegul), oItem.Total_SuplRemunRegul),
                                             IIf(Decimais > 0, Utils.FormatarTexto2CasaDecimais(oItem.Total_RemunTrabSupl), oItem.Total_RemunTrabSupl),
                                             IIf(Decimais > 0, Utils.FormatarTexto2CasaDecimais(oItem.Total_OutrosSupl), oItem.Total_OutrosSupl),
                                             oItem.Total_HorasRemun,
                                             oItem.Total_HorasSupl})
            ' The DTO kept in Tag gives the double-click handler the category's staff list; the
            ' later Sort moves rows together with their Tag.
            DGPessoal.LastRow.Tag = oItem


            DTImpressao.Rows.Add(New Object() {
                                 oItem.Nome_Categoria,
                                             oItem.Numero_Func,
                                             oItem.Total_RemunBase,
                                             oItem.Total_SFN,
                                             oItem.Total_SubRefeicao,
                                             oItem.Total_SuplRemunRegul,
                                             oItem.Total_RemunTrabSupl,
                                             oItem.Total_OutrosSupl,
                                             oItem.Total_HorasRemun,
                                             oItem.Total_HorasSupl})


            ' A category with an empty Lista_Pessoal adds no row to the staff table. A category
            ' with 3 employees adds 3 rows that each repeat its Numero_Func and totals, so summing
            ' those spreadsheet columns counts the category 3 times.
            For Each oFunc As DTODadosFuncIdentificacao In oItem.Lista_Pessoal
                DTImpressaoComFuncionarios.Rows.Add(New Object() {
                                 oItem.Nome_Categoria,
                                             oItem.Numero_Func,
                                             oItem.Total_RemunBase,
                                             oItem.Total_SFN,
                                             oItem.Total_SubRefeicao,
                                             oItem.Total_SuplRemunRegul,
                                             oItem.Total_RemunTrabSupl,
                                             oItem.Total_OutrosSupl,
                                             oItem.Total_HorasRemun,
                                             oItem.Total_HorasSupl,
                                             oFunc.NumProc,
                                     oFunc.Nome})
            Next
        Next

        ' ORDENAR CARGO / CARREIRA / TIPO
        DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

        ' Marks the added rows as unchanged; the tables are only read for export afterwards.
        DTImpressao.AcceptChanges()
        DTImpressaoComFuncionarios.AcceptChanges()

        ' Totais Grelha
        txtTotalFunc.Text = Total_Func
        ' Money totals are rounded to Decimais places: 0 before 2014 and 2 from 2014 onward.
        txtTotalRemunBase.Text = UtilService.Arredonda(Total_RemunBase, Decimais)
        txtTotalSFN.Text = UtilService.Arredonda(Total_SFN, Decimais)
        txtTotalRefeicao.Text = UtilService.Arredonda(Total_SubRefeicao, Decimais)
        txtTotalRemunReg.Text = UtilService.Arredonda(Total_SuplRemunRegul, Decimais)
        txtTotalTrabalhoSupl.Text = UtilService.Arredonda(Total_RemunTrabSupl, Decimais)
        txtTotalOutros.Text = UtilService.Arredonda(Total_OutrosSupl, Decimais)
        ' Hour totals are always rounded to two places, independent of Ano.
        txtHorasRemun.Text = UtilService.Arredonda(Total_HorasRemun, 2)
        txtHorasOutros.Text = UtilService.Arredonda(Total_HorasSupl, 2)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub DGPessoal_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick
        ' Guards a double-click made when no row is current, for example on an empty grid.
        If DGPessoal.CurrentRow Is Nothing Then Exit Sub

        ' Every row here was added by PopulateForm with a DTO in Tag, so the cast reads the
        ' category behind the clicked row.
        Dim oDados As DTOMapaDGAEPQuadro31 = DGPessoal.CurrentRow.Tag
        Dim rel As New JRelFuncionarios

        ' The list and category name are set before PopulateForm so the dialog can build its
        ' content from them.
        rel.lPessoal = oDados.Lista_Pessoal
        rel.nomeCategoria = oDados.Nome_Categoria

        rel.PopulateForm()
        rel.ShowDialog()

    End Sub

    Private Sub btExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcel.Click
        Dim oQuestion As New MyYesOrNoMessageBox
        oQuestion.TituloMensagem = "Ficheiro Excel"
        oQuestion.ConteudoMensagem = "Incluir Listagem de Funcionários/Docentes ?"
        ' Yes exports the per-employee table and No exports the per-category table; both use the
        ' NomeFicheiro chosen by the last load.
        AddHandler oQuestion.BotaoSimClicked, AddressOf ImprimeComFuncionarios
        AddHandler oQuestion.BotaoNaoClicked, AddressOf ImprimeSemFuncionarios
        oQuestion.ShowDialog()
    End Sub

    Private Sub ImprimeSemFuncionarios()
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Exports DTImpressao as it stood after the last PopulateForm, so the file reflects the
        ' last load, not later changes to the grid.
        Dim b As Byte() = UiExtensions.ExportToNewByteArrayExcel(DTImpressao)
        MyBase.SendFile(b, NomeFicheiro, DownloadContentType.Xls)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub ImprimeComFuncionarios()
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Same export as ImprimeSemFuncionarios, using the table with one row per employee.
        Dim b As Byte() = UiExtensions.ExportToNewByteArrayExcel(DTImpressaoComFuncionarios)
        MyBase.SendFile(b, NomeFicheiro, DownloadContentType.Xls)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub
End Class
