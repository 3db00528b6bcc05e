' Shows one person's IRS rows for each month in an editable grid. Each row holds an initial and a
' final amount for the regular, férias, natal and pensões values, plus the difference between
' them, and the user can edit the final amounts, recalculate them through AuxiliosService, or save
' them. PopulateForm must be called first: it stores the list and the context values, then calls
' PreencheGrid, which builds one row per DTO and keeps that DTO in the row's Tag. CalculaTotal,
' DGIRS_CellEndEdit and CmdGravar_Click read the DTO back from the Tag to get the initial amounts.
' AlterouDados records whether anything was edited or recalculated, and saving copies the cells
' into the DTOs and raises MudouValoresIRS.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

Public Class JDiferencaIRSSupl
#Region "Variaveis"
    ''' <summary>
    ''' Set by an edit to one of the four final-amount columns and by Recalcula, and never cleared
    ''' here. CmdGravar_Click writes values back only when it is True.
    ''' </summary>
    Private AlterouDados As Boolean = False
    ''' <summary>
    ''' Raised by CmdGravar_Click once the row list has been stored in _VencDescIRSS.
    ''' </summary>
    Public Event MudouValoresIRS()

    Private _PKPessoal As Integer
    Private _Docente As Boolean
    Private _FF As Integer
    ''' <summary>
    ''' Each grid row's Tag is one of these objects, so saving updates them in place. Recalcula
    ''' replaces the whole list.
    ''' </summary>
    Private _ldto As New List(Of DTOVencimentoDescIRSRetroSuplDetail)
    ''' <summary>
    ''' Receives the saved row list in CmdGravar_Click; nothing else reads it here.
    ''' </summary>
    Private _VencDescIRSS As DTOVencimentoDescIRSSuplementar
#End Region
#Region "Metodos"
    ''' <summary>
    ''' For each column group, sums the edited final amount minus the DTO's initial amount over all
    ''' rows, rounding each row's difference to two decimals before adding it. It reads the editable
    ''' cells, not the difference cells, so rows that were never edited are covered too. Example:
    ''' rows going from 120.00 to 135.50 and from 80.00 to 70.00 give 15.50 + (-10.00) = 5.50.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim TotalDescontarIRS As Double = 0
        Dim TotalDescontarFeriasIRS As Double = 0
        Dim TotalAdescontarNatal As Double = 0
        Dim TotalDescontarPensoes As Double = 0
        For Each Linha As DataGridViewRow In DGIRS.Rows
            Dim dtoIRS As DTOVencimentoDescIRSRetroSuplDetail = Linha.Tag
            Dim TotalIRSDesc As Double = 0
            Dim TotalIRSdescFerias As Double = 0
            Dim TotalIRSDescNatal As Double = 0
            Dim TotalIRSDescPensoes As Double = 0
            ' An empty or non-numeric cell counts as 0, so that row adds minus its initial amount.
            If IsNumeric(Linha.Cells(dgtIRSDescontar.Name).Value) Then
                TotalIRSDesc = CDbl(Linha.Cells(dgtIRSDescontar.Name).Value)
            End If
            If IsNumeric(Linha.Cells(dgtDescontarFerias.Name).Value) Then
                TotalIRSdescFerias = CDbl(Linha.Cells(dgtDescontarFerias.Name).Value)
            End If
            If IsNumeric(Linha.Cells(dgtADescontarNatal.Name).Value) Then
                TotalIRSDescNatal = CDbl(Linha.Cells(dgtADescontarNatal.Name).Value)
            End If
            If IsNumeric(Linha.Cells(dgtDescontarPensoes.Name).Value) Then
                TotalIRSDescPensoes = CDbl(Linha.Cells(dgtDescontarPensoes.Name).Value)
            End If
            Dim Dif1, Dif2, dif3, dif4 As Double
            Dif1 = Math.Round(TotalIRSDesc - dtoIRS._ValorIRSInicial, 2)
            Dif2 = Math.Round(TotalIRSdescFerias - dtoIRS._ValorIRSFeriasInicial, 2)
            dif3 = Math.Round(TotalIRSDescNatal - dtoIRS._ValorIRSNatalInicial, 2)
            dif4 = Math.Round(TotalIRSDescPensoes - dtoIRS._ValorIRSPensoesInicial, 2)
            TotalDescontarIRS += Dif1
            TotalDescontarFeriasIRS += Dif2
            TotalAdescontarNatal += dif3
            TotalDescontarPensoes += dif4
        Next
        ' The sums are rounded again because adding rounded doubles can leave tiny binary
        ' remainders.
        lbTotalIRS.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(TotalDescontarIRS, 2))
        lbTotalIRSfERIAS.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(TotalDescontarFeriasIRS, 2))
        lbIRSNatal.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(TotalAdescontarNatal, 2))
        lbIRSPensoes.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(TotalDescontarPensoes, 2))
    End Sub
    ''' <summary>
    ''' With a Nothing list it returns without storing anything or filling the grid. Bloqueado hides
    ''' recalculation and saving and makes the grid read-only, so the form only displays.
    ''' </summary>
    Public Sub PopulateForm(ByVal LDTO As List(Of DTOVencimentoDescIRSRetroSuplDetail), ByVal VencDescIRSS As DTOVencimentoDescIRSSuplementar, ByVal PKPessoal As Integer, ByVal Docente As Boolean, ByVal FF As Integer, ByVal Bloqueado As Boolean)
        If LDTO Is Nothing Then
            Exit Sub
        End If
        _ldto = LDTO
        _PKPessoal = PKPessoal
        _Docente = Docente
        _FF = FF
        _VencDescIRSS = VencDescIRSS
        If Bloqueado Then
            btRecalcular.Visible = False
            DGIRS.ReadOnly = True
            CmdGravar.Visible = False
        End If
        PreencheGrid()

    End Sub
    ''' <summary>
    ''' Clears the grid and adds one row per DTO in _ldto order. Each difference is final minus
    ''' initial, rounded to two decimals; for example, 250.00 and 262.37 give 12.37.
    ''' </summary>
    Private Sub PreencheGrid()
        Cursor = Cursors.WaitCursor
        DGIRS.Clear()
        For Each DTO As DTOVencimentoDescIRSRetroSuplDetail In _ldto
            Dim DiferençaIRS As Double
            Dim DiferençaIRSFerias As Double
            Dim DiferencaIRSNatal As Double
            Dim DiferencaIRSPensoes As Double
            DiferençaIRS = Math.Round(DTO._ValorIRSFinal - DTO._ValorIRSInicial, 2)
            DiferençaIRSFerias = Math.Round(DTO._ValorIRSFeriasFinal - DTO._ValorIRSFeriasInicial, 2)
            DiferencaIRSNatal = Math.Round(DTO._ValorIRSNatalFinal - DTO._ValorIRSNatalInicial, 2)
            DiferencaIRSPensoes = Math.Round(DTO._ValorIRSPensoesFinal - DTO._ValorIRSPensoesInicial, 2)
            DGIRS.Rows.Add(DTO._NomeMes, _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSInicial), _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSFinal), _
                           Utils.FormatarTexto2CasaDecimais(DiferençaIRS), _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSFeriasInicial), _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSFeriasFinal), _
                           Utils.FormatarTexto2CasaDecimais(DiferençaIRSFerias), _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSNatalInicial), _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSNatalFinal), _
                           Utils.FormatarTexto2CasaDecimais(DiferencaIRSNatal), _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSPensoesInicial), _
                           Utils.FormatarTexto2CasaDecimais(DTO._ValorIRSPensoesFinal), _
                           Utils.FormatarTexto2CasaDecimais(DiferencaIRSPensoes))
            ' CalculaTotal, DGIRS_CellEndEdit and CmdGravar_Click reach the DTO only through this
            ' Tag.
            DGIRS.LastRow.Tag = DTO
        Next
        ' Totals are refreshed once, after all rows exist.
        CalculaTotal()
        Cursor = Cursors.Default
    End Sub

#End Region
#Region "Eventos"
    ''' <summary>
    ''' For an edit in one of the four editable columns, it reparses the cell, stores new minus
    ''' initial (rounded) in the matching difference cell and refreshes the totals. An edit in any
    ''' other column sets nothing here.
    ''' </summary>
    Private Sub DGIRS_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGIRS.CellEndEdit
        ' A negative row index means a header cell, which has no DTO.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim dto As DTOVencimentoDescIRSRetroSuplDetail = DGIRS.Rows(e.RowIndex).Tag
        Select Case e.ColumnIndex
            Case dgtIRSDescontar.Index
                Dim IRSDesc As Double = dto._ValorIRSInicial
                Dim IRSDescAlterado As Double = 0
                Dim Diferença As Double = 0
                ' A non-numeric entry counts as 0, so the difference shows minus the initial
                ' amount while the cell keeps the typed text.
                If IsNumeric(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    IRSDescAlterado = CDbl(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                End If
                Diferença = Math.Round(IRSDescAlterado - IRSDesc, 2)
                ' Only the display changes here; the DTO keeps its old final amount until
                ' CmdGravar_Click copies the cells back.
                DGIRS.Rows(e.RowIndex).Cells(dgtDiferencaIRS.Name).Value = Diferença

                AlterouDados = True
            Case dgtDescontarFerias.Index
                Dim IRSferias As Double = dto._ValorIRSFeriasInicial
                Dim IRSFeriasAlterado As Double = 0
                Dim DiferencaFerias As Double = 0
                If IsNumeric(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    IRSFeriasAlterado = CDbl(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                End If
                DiferencaFerias = Math.Round(IRSFeriasAlterado - IRSferias, 2)
                DGIRS.Rows(e.RowIndex).Cells(dgtDifFerias.Name).Value = DiferencaFerias
                AlterouDados = True
            Case dgtADescontarNatal.Index
                Dim IRSNatal As Double = dto._ValorIRSNatalInicial
                Dim IRSNatalAlterado As Double = 0
                Dim DiferencaNatal As Double = 0
                If IsNumeric(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    IRSNatalAlterado = CDbl(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                End If
                DiferencaNatal = Math.Round(IRSNatalAlterado - IRSNatal, 2)
                DGIRS.Rows(e.RowIndex).Cells(dgtDifNatal.Name).Value = DiferencaNatal
                AlterouDados = True
            Case dgtDescontarPensoes.Index
                Dim IRSPensoes As Double = dto._ValorIRSPensoesInicial
                Dim IRSPensoesAlterado As Double = 0
                Dim DiferencaPensoes As Double = 0
                If IsNumeric(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    IRSPensoesAlterado = CDbl(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                End If
                DiferencaPensoes = Math.Round(IRSPensoesAlterado - IRSPensoes, 2)
                DGIRS.Rows(e.RowIndex).Cells(dgtDifPensoes.Name).Value = DiferencaPensoes
                AlterouDados = True
        End Select
        ' Once any edit has set the flag, every later end of edit refreshes the totals.
        If AlterouDados Then
            CalculaTotal()
        End If
    End Sub
    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        ' Answering no leaves AlterouDados as it is, so earlier edits are still stored on confirming.
        Dim MNewDialog As New MyYesOrNoMessageBox()
        MNewDialog.TituloMensagem = "Recalcular"
        MNewDialog.ConteudoMensagem = "Recalcular Valores?"
        ' Recalcula runs only if the user confirms with the yes button.
        AddHandler MNewDialog.BotaoSimClicked, AddressOf Recalcula
        MNewDialog.ShowDialog()
    End Sub
    ''' <summary>
    ''' Asks AuxiliosService for fresh rows for this person and school, passing an empty list as its
    ''' first list argument and collecting the results in LDTONEW. It then swaps them in and redraws
    ''' the grid, which discards any unsaved cell edits.
    ''' </summary>
    Private Sub Recalcula()
        Cursor = Cursors.WaitCursor
        Dim _service As New AuxiliosService()
        Dim LDTONEW As New List(Of DTOVencimentoDescIRSRetroSuplDetail)
        _service.CalculaDiferencasIRSNovembro2013(_PKPessoal, _Docente, _FF, UserHelper.IDDaEscola, New List(Of DTOVencimentoDescontoIRSRetroDetail), LDTONEW)
        For Each dto In LDTONEW
            Dim DTOREMOVE As DTOVencimentoDescIRSRetroSuplDetail
            ' Rows are matched on both _Mes and _FF. A matching old row passes its primary key to
            ' the new row, so the new row keeps the identity of the row it replaces; a row with no
            ' match keeps the key the service gave it.
            DTOREMOVE = _ldto.Find(Function(x) x._Mes = dto._Mes And x._FF = dto._FF)
            If Not DTOREMOVE Is Nothing Then
                dto._PKVencDescIRSRetroSuplDetail = DTOREMOVE._PKVencDescIRSRetroSuplDetail
            End If
        Next
        _ldto = LDTONEW
        PreencheGrid()
        ' Makes a later save store the recalculated values even if nothing is edited afterwards.
        AlterouDados = True
        Cursor = Cursors.Default
    End Sub
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' With no changes the form just closes, and MudouValoresIRS is not raised.
        If Not AlterouDados Then
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If
        Dim LdtoIRS As New List(Of DTOVencimentoDescIRSRetroSuplDetail)
        For Each Linha As DataGridViewRow In DGIRS.Rows
            Dim DTOIRS As DTOVencimentoDescIRSRetroSuplDetail
            DTOIRS = Linha.Tag
            ' A non-numeric cell leaves that final amount as it was, whereas CalculaTotal reads it
            ' as 0.
            If IsNumeric(Linha.Cells(dgtIRSDescontar.Name).Value) Then
                DTOIRS._ValorIRSFinal = CDbl(Linha.Cells(dgtIRSDescontar.Name).Value)
            End If
            If IsNumeric(Linha.Cells(dgtDescontarFerias.Name).Value) Then
                DTOIRS._ValorIRSFeriasFinal = CDbl(Linha.Cells(dgtDescontarFerias.Name).Value)
            End If
            If IsNumeric(Linha.Cells(dgtADescontarNatal.Name).Value) Then
                DTOIRS._ValorIRSNatalFinal = CDbl(Linha.Cells(dgtADescontarNatal.Name).Value)
            End If
            If IsNumeric(Linha.Cells(dgtDescontarPensoes.Name).Value) Then
                DTOIRS._ValorIRSPensoesFinal = CDbl(Linha.Cells(dgtDescontarPensoes.Name).Value)
            End If
            LdtoIRS.Add(DTOIRS)
        Next
        ' This list holds the same DTO objects as the row tags, in grid order.
        _VencDescIRSS._LDTOIRSRetroDetail = LdtoIRS

        Me.Close()
        Me.Dispose()
        ' The event is raised after Close and Dispose, so listeners should read the values from
        ' the DTO they passed to PopulateForm rather than from this form's controls.
        RaiseEvent MudouValoresIRS()

    End Sub
#End Region
End Class
