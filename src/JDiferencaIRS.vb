' Shows, month by month, the initial and final IRS and pension IRS amounts of a list of
' retroactive detail records, with their differences and totals, and lets the final amounts be
' edited. PopulateForm stores the records and context, then PreencheGrid fills the grid, tagging
' each row with its record, and CalculaTotal sums the differences. Editing an amount cell
' recomputes that row's difference and the totals. Recalcular asks for confirmation, then replaces
' the records with ones from AuxiliosService while keeping the keys of matching months. Saving
' writes the cell values back into the tagged records, attaches them to the IRS discount object,
' closes the form and raises MudouValoresIRS.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Partial Public Class JDiferencaIRS
    Inherits InovarMais.Core.Web.FormBase


    ''' <summary>
    ''' Set by any amount edit or by a recalculation. While it is false, saving only closes the
    ''' form, without touching _VencDescIRS or raising the event.
    ''' </summary>
    Private AlterouDados As Boolean = False

    ''' <summary>
    ''' Raised only by a save with changes, after _VencDescIRS._LdtoRetroIRSDetalhes has been given
    ''' the edited records.
    ''' </summary>
    Public Event MudouValoresIRS()


    Private _PKPessoal As Integer
    Private _Docente As Boolean
    Private _FF As Integer
    ''' <summary>
    ''' The records behind the grid. This is either the caller's list itself or the list Recalcula
    ''' gets back.
    ''' </summary>
    Private _ldto As New List(Of DTOVencimentoDescontoIRSRetroDetail)
    Private _VencDescIRS As DTOVencimentoDescontoIRS

    ''' <summary>
    ''' Works from the editable cells rather than the stored final values, so the totals include
    ''' edits not yet saved. A non-numeric cell counts as 0, so an initial 12.50 with a blank cell
    ''' adds -12.50.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim TotalIRS As Double = 0
        Dim TotalPensoes As Double = 0

        For Each F As DataGridViewRow In DGIRS.Rows

            ' Depends on PreencheGrid having tagged every row with its record.
            Dim Det As DTOVencimentoDescontoIRSRetroDetail = F.Tag
            Dim NovoValorIRS As Double = 0
            Dim NovoValorPensao As Double = 0

            Dim DiferencaIRS As Double = 0
            Dim DiferencaPensao As Double = 0

            If IsNumeric(F.Cells(dgtIRSDescontar.Name).Value) Then
                NovoValorIRS = F.Cells(dgtIRSDescontar.Name).Value
            End If

            If IsNumeric(F.Cells(dgtDescontarPensoes.Name).Value) Then
                NovoValorPensao = F.Cells(dgtDescontarPensoes.Name).Value
            End If

            ' Each row is rounded before summing. For example, 30.00 entered against an initial
            ' 25.40 adds 4.60.
            DiferencaIRS = Math.Round(NovoValorIRS - Det._ValorIRSInicial, 2)
            DiferencaPensao = Math.Round(NovoValorPensao - Det._ValorIRSPensoesInicial, 2)

            TotalIRS += DiferencaIRS
            TotalPensoes += DiferencaPensao

        Next

        lbTotalIRS.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(TotalIRS, 2))
        lbTotalIRSPensoes.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(TotalPensoes, 2))

    End Sub

    Public Sub PopulateForm(
        ByVal LDTO As List(Of DTOVencimentoDescontoIRSRetroDetail),
        ByVal VencDescIRS As DTOVencimentoDescontoIRS,
        ByVal PKPessoal As Integer, ByVal Docente As Boolean, ByVal FF As Integer,
        ByVal Bloqueado As Boolean)

        ' With a null list nothing is stored or shown, and Bloqueado is ignored.
        If LDTO IsNot Nothing Then

            ' Only the reference is kept, so saving changes the caller's own records unless
            ' Recalcula has replaced the list.
            _ldto = LDTO
            _PKPessoal = PKPessoal
            _Docente = Docente
            _FF = FF
            _VencDescIRS = VencDescIRS

            ' When locked, the grid is read-only and neither recalculation nor saving is offered.
            If Bloqueado Then
                btRecalcular.Visible = False
                DGIRS.ReadOnly = True
                CmdGravar.Visible = False
            End If

            PreencheGrid()

        End If
    End Sub

    Private Sub PreencheGrid()

        Me.Cursor = Cursors.WaitCursor

        DGIRS.Clear()

        For Each det In _ldto

            ' The shown differences come from the stored final values, not from any edit. The
            ' Rows.Add arguments must follow the column order: month, IRS initial, final,
            ' difference, then pension initial, final, difference.
            Dim DiferencaIRS As Double = Math.Round(det._ValorIRSFinal - det._ValorIRSInicial, 2)
            Dim DiferencaPensao As Double = Math.Round(det._ValorIRSPensoesFinal - det._ValorIRSPensoesInicial, 2)

            DGIRS.Rows.Add(det._NomeMes,
                           Utils.FormatarTexto2CasaDecimais(det._ValorIRSInicial),
                           Utils.FormatarTexto2CasaDecimais(det._ValorIRSFinal),
                           Utils.FormatarTexto2CasaDecimais(DiferencaIRS),
                           Utils.FormatarTexto2CasaDecimais(det._ValorIRSPensoesInicial),
                           Utils.FormatarTexto2CasaDecimais(det._ValorIRSPensoesFinal),
                           Utils.FormatarTexto2CasaDecimais(DiferencaPensao)
                           )
            ' This tag links the row back to its record for CalculaTotal, CellEndEdit and saving.
            DGIRS.LastRow.Tag = det

        Next

        CalculaTotal()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub DGIRS_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGIRS.CellEndEdit

        ' Negative indexes, such as for a header, are ignored.
        If e.RowIndex >= 0 Then

            Dim Det As DTOVencimentoDescontoIRSRetroDetail = DGIRS.Rows(e.RowIndex).Tag

            ' Only the two editable amount columns are recomputed and mark the data as changed.
            Select Case e.ColumnIndex

                Case dgtIRSDescontar.Index

                    Dim ValorIRSInicial As Double = Det._ValorIRSInicial
                    Dim NovoValorIRS As Double = 0
                    Dim DiferencaIRS As Double = 0

                    If IsNumeric(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                        NovoValorIRS = DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    End If

                    DiferencaIRS = Math.Round(NovoValorIRS - ValorIRSInicial, 2)
                    DGIRS.Rows(e.RowIndex).Cells(dgtDiferencaIRS.Name).Value = DiferencaIRS
                    AlterouDados = True

                Case dgtDescontarPensoes.Index

                    Dim ValorIRSPensoesInicial As Double = Det._ValorIRSPensoesInicial
                    Dim NovoValorPensao As Double = 0
                    Dim DiferencaPensao As Double = 0

                    If IsNumeric(DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                        NovoValorPensao = DGIRS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    End If

                    DiferencaPensao = Math.Round(NovoValorPensao - ValorIRSPensoesInicial, 2)
                    DGIRS.Rows(e.RowIndex).Cells(dgtDifPensoes.Name).Value = DiferencaPensao
                    AlterouDados = True

            End Select

            ' Once AlterouDados is true, ending an edit in any column refreshes the totals.
            If AlterouDados Then
                CalculaTotal()
            End If

        End If

    End Sub

    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click

        ' Answering No leaves AlterouDados as it is, so earlier edits are still saved on confirming.

        Dim Quest As New MyYesOrNoMessageBox
        Quest.TituloMensagem = "Recalcular"
        Quest.ConteudoMensagem = "Recalcular Valores?"
        ' Recalcula runs only if Yes is clicked.
        AddHandler Quest.BotaoSimClicked, AddressOf Recalcula
        Quest.ShowDialog()

    End Sub

    Private Sub Recalcula()

        Me.Cursor = Cursors.WaitCursor

        Dim AuxServ As New AuxiliosService
        Dim LDTOs As New List(Of DTOVencimentoDescontoIRSRetroDetail)

        ' The service fills LDTOs, and the supplementary list passed with it is discarded.
        AuxServ.CalculaDiferencasIRSNovembro2013(_PKPessoal, _Docente, _FF, UserHelper.IDDaEscola,
                                                 LDTOs, New List(Of DTOVencimentoDescIRSRetroSuplDetail))

        For Each Det In LDTOs

            ' A month that matches on _Mes and _FF takes over the existing record's key. Unmatched
            ' months keep whatever key the service set.
            Dim mDet As DTOVencimentoDescontoIRSRetroDetail = _ldto.Find(Function(x) x._Mes = Det._Mes And x._FF = Det._FF)

            If mDet IsNot Nothing Then
                Det._PKVencimentoDescIRSRetroDetail = mDet._PKVencimentoDescIRSRetroDetail
            End If

        Next

        _ldto = LDTOs

        PreencheGrid()

        ' This is set even when the values come out unchanged, so a save after recalculating
        ' always writes.
        AlterouDados = True

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        If Not AlterouDados Then
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

        Dim LDTOsRetroIRSDetalhes As New List(Of DTOVencimentoDescontoIRSRetroDetail)

        For Each F As DataGridViewRow In DGIRS.Rows
            Dim Det As DTOVencimentoDescontoIRSRetroDetail = F.Tag

            ' A non-numeric cell keeps the record's previous final value, whereas CalculaTotal
            ' treats it as 0.
            If IsNumeric(F.Cells(dgtIRSDescontar.Name).Value) Then
                Det._ValorIRSFinal = F.Cells(dgtIRSDescontar.Name).Value
            End If

            If IsNumeric(F.Cells(dgtDescontarPensoes.Name).Value) Then
                Det._ValorIRSPensoesFinal = F.Cells(dgtDescontarPensoes.Name).Value
            End If

            LDTOsRetroIRSDetalhes.Add(Det)

        Next

        ' This needs the VencDescIRS passed to PopulateForm to be non-null.
        _VencDescIRS._LdtoRetroIRSDetalhes = LDTOsRetroIRSDetalhes

        Me.Close()
        Me.Dispose()

        ' Handlers run after the form is closed and disposed, and the results are held in the
        ' VencDescIRS object.
        RaiseEvent MudouValoresIRS()

    End Sub

End Class
