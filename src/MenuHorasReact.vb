' Loads, edits and saves monthly hour figures for each person of one school year and one FKEixo
' value in the DGPessoal grid. PopulateForm sets _AnoLetivo and _FKEixo, then PreencheGrid fetches
' the DTO list from PessoalReactService, adds one row per person with that DTO in the row's Tag,
' locks the month cells outside the person's start and end dates, and refreshes the footer totals
' and the log label. Cell edits go through DGPessoal_CellValidated, which normalizes the value,
' recomputes the row total and the footer totals, and can fill every open month from the
' dgtHorasReact value. btnGravar_Click copies the grid values back into the Tag DTOs, saves all of
' them and reloads the grid from the service.
Imports InovarMais.Core.Web
Imports InovarDiretorApi
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports System.Drawing
Public Class MenuHorasReact
    Inherits UserControlBase

    ''' <summary>
    ''' Service used for the three calls that leave this control: loading the rows, loading the log
    ''' text and saving.
    ''' </summary>
    Private sP As PessoalReactService = New PessoalReactService
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Tracks unsaved edits for btnGravar and the controls registered in MenuHorasReact_Load;
    ''' PopulateForm switches its warnings off while the grid is refilled.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Rows from the last load; each grid row's Tag refers to one of these DTOs, so the save loop
    ''' writes into these same objects.
    ''' </summary>
    Private _LFunc As List(Of InovarServices.DALDTOsPESSOAL.DTOPessoalReact) = New List(Of InovarServices.DALDTOsPESSOAL.DTOPessoalReact)
    ''' <summary>
    ''' First calendar year of the school year: September to December fall in this year and January
    ''' to August in the next. It stays 0 until PopulateForm runs.
    ''' </summary>
    Private _AnoLetivo As Integer = 0
    Private _FKEixo As Integer = 0

    ''' <summary>
    ''' Entry point that must run before the grid holds any data; it fixes the year and FKEixo used
    ''' by every later load, lock check and save.
    ''' </summary>
    Public Sub PopulateForm(FKEixo As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' Warnings are turned off before the grid is cleared and refilled and turned back on only
        ' after PreencheGrid returns.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' Takes the leading four characters of the school-year text as the year; CInt throws if
        ' those characters are not a number.
        _AnoLetivo = CInt(Microsoft.VisualBasic.Left(UserHelper.AnoLectivoTexto, 4))
        _FKEixo = FKEixo
        Inicio = True
        lbLog.Text = ""
        ' Loads rows, locks, totals and log in one pass using the fields set just above.
        PreencheGrid()
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the service for the current year and FKEixo. It is called by
    ''' PopulateForm and again after each save, so edits not yet saved are lost on every call.
    ''' </summary>
    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first means each row, with its Tag and its read-only and grey cells, is created
        ' anew; nothing from the previous load survives.
        DGPessoal.Clear()
        _LFunc = sP.GetPessoalReact(_AnoLetivo, _FKEixo, True)

        For Each pessoa In _LFunc
            ' Row total computed from the DTO's twelve months, so a person with 10 hours in each
            ' month gets 120. dgtHorasReact is not part of it.
            Dim total As Double = pessoa._Setembro + pessoa._Outubro + pessoa._Novembro + pessoa._Dezembro +
                    pessoa._Janeiro + pessoa._Fevereiro + pessoa._Marco + pessoa._Abril + pessoa._Maio +
                    pessoa._Junho + pessoa._Julho + pessoa._Agosto
            ' Values are placed by position, so this order must match the grid's column order;
            ' adding, removing or moving a column needs this list changed with it.
            DGPessoal.Rows.Add(pessoa._Processo, pessoa._Docente, pessoa._Nome, pessoa._TotalHoras, pessoa._Setembro,
                    pessoa._Outubro, pessoa._Novembro, pessoa._Dezembro, pessoa._Janeiro, pessoa._Fevereiro, pessoa._Marco,
                    pessoa._Abril, pessoa._Maio, pessoa._Junho, pessoa._Julho, pessoa._Agosto, total)
            Dim linha As DataGridViewRow = DGPessoal.LastRow
            With linha
                ' Keeps the DTO on the row so btnGravar_Click can write the edited values back
                ' into it.
                .Tag = pessoa
                ' Locks are applied only after the row exists, because they set ReadOnly and
                ' colour on its cells.
                CheckBloqueioCelula(linha, pessoa)
            End With
        Next

        ' Footer totals are read from the grid cells, so they must be computed after every row has
        ' been added.
        PreencheTotais()
        PreencheLOG()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums each column over all rows for the footer text boxes. A cell whose value is not numeric,
    ''' such as an empty one, adds nothing.
    ''' </summary>
    Private Sub PreencheTotais()
        Me.Cursor = Cursors.WaitCursor
        Dim totalSET As Double = 0
        Dim totalOUT As Double = 0
        Dim totalNOV As Double = 0
        Dim totalDEZ As Double = 0
        Dim totalJAN As Double = 0
        Dim totalFEV As Double = 0
        Dim totalMAR As Double = 0
        Dim totalABR As Double = 0
        Dim totalMAI As Double = 0
        Dim totalJUN As Double = 0
        Dim totalJUL As Double = 0
        Dim totalAGO As Double = 0
        Dim totalRECT As Double = 0
        For Each r As DataGridViewRow In DGPessoal.Rows
            ' totalRECT is the column sum of dgtHorasReact and feeds only txtTotalHorasRect.
            If IsNumeric(r.Cells(Me.dgtHorasReact.Name).Value) Then totalRECT += CDbl(r.Cells(Me.dgtHorasReact.Name).Value)
            If IsNumeric(r.Cells(Me.dgtSetembro.Name).Value) Then totalSET += CDbl(r.Cells(Me.dgtSetembro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtOutubro.Name).Value) Then totalOUT += CDbl(r.Cells(Me.dgtOutubro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtNovembro.Name).Value) Then totalNOV += CDbl(r.Cells(Me.dgtNovembro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtDezembro.Name).Value) Then totalDEZ += CDbl(r.Cells(Me.dgtDezembro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtJaneiro.Name).Value) Then totalJAN += CDbl(r.Cells(Me.dgtJaneiro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtFevereiro.Name).Value) Then totalFEV += CDbl(r.Cells(Me.dgtFevereiro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtMarco.Name).Value) Then totalMAR += CDbl(r.Cells(Me.dgtMarco.Name).Value)
            If IsNumeric(r.Cells(Me.dgtAbril.Name).Value) Then totalABR += CDbl(r.Cells(Me.dgtAbril.Name).Value)
            If IsNumeric(r.Cells(Me.dgtMaio.Name).Value) Then totalMAI += CDbl(r.Cells(Me.dgtMaio.Name).Value)
            If IsNumeric(r.Cells(Me.dgtJunho.Name).Value) Then totalJUN += CDbl(r.Cells(Me.dgtJunho.Name).Value)
            If IsNumeric(r.Cells(Me.dgtJulho.Name).Value) Then totalJUL += CDbl(r.Cells(Me.dgtJulho.Name).Value)
            If IsNumeric(r.Cells(Me.dgtAgosto.Name).Value) Then totalAGO += CDbl(r.Cells(Me.dgtAgosto.Name).Value)
        Next
        ' CStr formats with the current culture, so the decimal separator shown follows the user's
        ' settings.
        txtTotalHorasRect.Text = CStr(totalRECT)
        txtTotalSet.Text = CStr(totalSET)
        txtTotalOut.Text = CStr(totalOUT)
        txtTotalNov.Text = CStr(totalNOV)
        txtTotalDez.Text = CStr(totalDEZ)
        txtTotalJan.Text = CStr(totalJAN)
        txtTotalFev.Text = CStr(totalFEV)
        txtTotalMar.Text = CStr(totalMAR)
        txtTotalAbr.Text = CStr(totalABR)
        txtTotalMai.Text = CStr(totalMAI)
        txtTotalJun.Text = CStr(totalJUN)
        txtTotalJul.Text = CStr(totalJUL)
        txtTotalAgo.Text = CStr(totalAGO)
        ' The grand total adds only the twelve monthly sums, so it matches the sum of the dgtTotal
        ' cells and leaves out totalRECT.
        txtTotalTotal.Text = CStr(totalSET + totalOUT + totalNOV + totalDEZ + totalJAN + totalFEV + totalMAR + totalABR + totalMAI + totalJUN + totalJUL + totalAGO)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces the log label with the service's log text for the same year and FKEixo as the grid.
    ''' </summary>
    Private Sub PreencheLOG()
        lbLog.Text = sP.GetLogPessoalReact(_AnoLetivo, _FKEixo)
    End Sub

    ''' <summary>
    ''' Registers btnGravar as the control that reflects unsaved changes and this whole control as
    ''' the area watched for edits.
    ''' </summary>
    Private Sub MenuHorasReact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btnGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

    ''' <summary>
    ''' Saves every row, not only the changed ones, and then reloads the grid.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        Cursor = Cursors.WaitCursor
        Dim LFunc As List(Of InovarServices.DALDTOsPESSOAL.DTOPessoalReact) = New List(Of InovarServices.DALDTOsPESSOAL.DTOPessoalReact)

        For Each r As DataGridViewRow In DGPessoal.Rows

            ' Relies on PreencheGrid having put a DTO in every row's Tag; a row without one would
            ' fail here.
            Dim d As InovarServices.DALDTOsPESSOAL.DTOPessoalReact = CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOPessoalReact)

            ' A field is overwritten only when its cell is numeric, so an emptied or invalid cell
            ' keeps the value loaded into the DTO instead of becoming 0.
            If IsNumeric(r.Cells(Me.dgtHorasReact.Name).Value) Then d._TotalHoras = CDbl(r.Cells(Me.dgtHorasReact.Name).Value)
            If IsNumeric(r.Cells(Me.dgtSetembro.Name).Value) Then d._Setembro = CDbl(r.Cells(Me.dgtSetembro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtOutubro.Name).Value) Then d._Outubro = CDbl(r.Cells(Me.dgtOutubro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtNovembro.Name).Value) Then d._Novembro = CDbl(r.Cells(Me.dgtNovembro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtDezembro.Name).Value) Then d._Dezembro = CDbl(r.Cells(Me.dgtDezembro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtJaneiro.Name).Value) Then d._Janeiro = CDbl(r.Cells(Me.dgtJaneiro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtFevereiro.Name).Value) Then d._Fevereiro = CDbl(r.Cells(Me.dgtFevereiro.Name).Value)
            If IsNumeric(r.Cells(Me.dgtMarco.Name).Value) Then d._Marco = CDbl(r.Cells(Me.dgtMarco.Name).Value)
            If IsNumeric(r.Cells(Me.dgtAbril.Name).Value) Then d._Abril = CDbl(r.Cells(Me.dgtAbril.Name).Value)
            If IsNumeric(r.Cells(Me.dgtMaio.Name).Value) Then d._Maio = CDbl(r.Cells(Me.dgtMaio.Name).Value)
            If IsNumeric(r.Cells(Me.dgtJunho.Name).Value) Then d._Junho = CDbl(r.Cells(Me.dgtJunho.Name).Value)
            If IsNumeric(r.Cells(Me.dgtJulho.Name).Value) Then d._Julho = CDbl(r.Cells(Me.dgtJulho.Name).Value)
            If IsNumeric(r.Cells(Me.dgtAgosto.Name).Value) Then d._Agosto = CDbl(r.Cells(Me.dgtAgosto.Name).Value)

            LFunc.Add(d)
        Next

        ' Sends the full list together with UserHelper.LogUtilizadorIP for the current year and
        ' FKEixo.
        sP.SavePessoalReact(_AnoLetivo, _FKEixo, LFunc, UserHelper.LogUtilizadorIP)

        ' Reloading fetches the saved data again, so the grid, locks, totals and log show what the
        ' service now returns.
        PreencheGrid()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs after a cell loses focus. It normalizes the typed value, recalculates the row and then
    ''' the footer totals.
    ''' </summary>
    Private Sub DGPessoal_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellValidated
        ' Header events, with row index -1, and rows marked read-only are ignored.
        If e.RowIndex <> -1 AndAlso Not DGPessoal.Rows(e.RowIndex).ReadOnly Then
            Dim linha As DataGridViewRow = DGPessoal.Rows(e.RowIndex)
            With linha

                Select Case e.ColumnIndex
                    ' Identity columns and the row-total column need no recalculation; Exit Sub
                    ' also skips the footer refresh below.
                    Case dgtNome.Index, dgtDocente.Index, dgtProcesso.Index, dgtTotal.Index
                        'NÃO FAZER NADA
                        Exit Sub
                    Case dgtHorasReact.Index
                        ' The value is passed through Utils.CDoublePontosParaVirgula and stored
                        ' back as text; IsNumeric then checks that stored result.
                        .Cells(dgtHorasReact.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtHorasReact.Index).Value)))
                        Dim Horas As Object = .Cells(dgtHorasReact.Index).Value
                        ' A non-numeric value stops here, leaving the month cells, the row total
                        ' and the footer totals as they were.
                        If Not IsNumeric(Horas) Then Exit Sub
                        ' Fills every open month from this value, so 2,5 puts 10 in each month
                        ' that is not locked.
                        PreencheLinha(CDbl(Horas), linha)
                    Case dgtSetembro.Index
                        ' Each month column follows the same pattern: normalize the value in
                        ' place, then recompute only this row's total.
                        .Cells(dgtSetembro.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtSetembro.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtOutubro.Index
                        .Cells(dgtOutubro.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtOutubro.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtNovembro.Index
                        .Cells(dgtNovembro.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtNovembro.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtDezembro.Index
                        .Cells(dgtDezembro.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtDezembro.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtJaneiro.Index
                        .Cells(dgtJaneiro.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtJaneiro.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtFevereiro.Index
                        .Cells(dgtFevereiro.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtFevereiro.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtMarco.Index
                        .Cells(dgtMarco.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtMarco.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtAbril.Index
                        .Cells(dgtAbril.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtAbril.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtMaio.Index
                        .Cells(dgtMaio.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtMaio.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtJunho.Index
                        .Cells(dgtJunho.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtJunho.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtJulho.Index
                        .Cells(dgtJulho.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtJulho.Index).Value)))
                        PreencheTotalLinha(linha)
                    Case dgtAgosto.Index
                        .Cells(dgtAgosto.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtAgosto.Index).Value)))
                        PreencheTotalLinha(linha)
                    ' Any other editable column still gets its row total recomputed.
                    Case Else
                        PreencheTotalLinha(linha)
                End Select

                ' Footer totals are recomputed after every edit that reaches this point, because
                ' one changed cell alters both its column sum and the grand total.
                PreencheTotais()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets each unlocked month to Horas times 4, rounded by UtilService.Arredonda to 2 places. For
    ''' example, with Horas 3 and September and October locked, the other ten months become 12 and
    ''' the two locked months keep their loaded values.
    ''' </summary>
    Private Sub PreencheLinha(Horas As Double, row As DataGridViewRow)
        ' The ReadOnly check keeps months outside the person's dates from being overwritten; the
        ' same test repeats for each month.
        If Not row.Cells(Me.dgtSetembro.Name).ReadOnly Then row.Cells(Me.dgtSetembro.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtOutubro.Name).ReadOnly Then row.Cells(Me.dgtOutubro.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtNovembro.Name).ReadOnly Then row.Cells(Me.dgtNovembro.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtDezembro.Name).ReadOnly Then row.Cells(Me.dgtDezembro.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtJaneiro.Name).ReadOnly Then row.Cells(Me.dgtJaneiro.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtFevereiro.Name).ReadOnly Then row.Cells(Me.dgtFevereiro.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtMarco.Name).ReadOnly Then row.Cells(Me.dgtMarco.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtAbril.Name).ReadOnly Then row.Cells(Me.dgtAbril.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtMaio.Name).ReadOnly Then row.Cells(Me.dgtMaio.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtJunho.Name).ReadOnly Then row.Cells(Me.dgtJunho.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtJulho.Name).ReadOnly Then row.Cells(Me.dgtJulho.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        If Not row.Cells(Me.dgtAgosto.Name).ReadOnly Then row.Cells(Me.dgtAgosto.Name).Value = UtilService.Arredonda(Horas * 4, 2)
        ' The row total is recomputed because up to twelve cells changed at once.
        PreencheTotalLinha(row)
    End Sub

    ''' <summary>
    ''' Writes the sum of the twelve month cells into dgtTotal. Non-numeric cells count as 0, so a
    ''' row with only March at 8 and the rest empty totals 8.
    ''' </summary>
    Private Sub PreencheTotalLinha(row As DataGridViewRow)
        Dim totalSET As Double = 0
        Dim totalOUT As Double = 0
        Dim totalNOV As Double = 0
        Dim totalDEZ As Double = 0
        Dim totalJAN As Double = 0
        Dim totalFEV As Double = 0
        Dim totalMAR As Double = 0
        Dim totalABR As Double = 0
        Dim totalMAI As Double = 0
        Dim totalJUN As Double = 0
        Dim totalJUL As Double = 0
        Dim totalAGO As Double = 0

        If IsNumeric(row.Cells(Me.dgtSetembro.Name).Value) Then totalSET = CDbl(row.Cells(Me.dgtSetembro.Name).Value)
        If IsNumeric(row.Cells(Me.dgtOutubro.Name).Value) Then totalOUT = CDbl(row.Cells(Me.dgtOutubro.Name).Value)
        If IsNumeric(row.Cells(Me.dgtNovembro.Name).Value) Then totalNOV = CDbl(row.Cells(Me.dgtNovembro.Name).Value)
        If IsNumeric(row.Cells(Me.dgtDezembro.Name).Value) Then totalDEZ = CDbl(row.Cells(Me.dgtDezembro.Name).Value)
        If IsNumeric(row.Cells(Me.dgtJaneiro.Name).Value) Then totalJAN = CDbl(row.Cells(Me.dgtJaneiro.Name).Value)
        If IsNumeric(row.Cells(Me.dgtFevereiro.Name).Value) Then totalFEV = CDbl(row.Cells(Me.dgtFevereiro.Name).Value)
        If IsNumeric(row.Cells(Me.dgtMarco.Name).Value) Then totalMAR = CDbl(row.Cells(Me.dgtMarco.Name).Value)
        If IsNumeric(row.Cells(Me.dgtAbril.Name).Value) Then totalABR = CDbl(row.Cells(Me.dgtAbril.Name).Value)
        If IsNumeric(row.Cells(Me.dgtMaio.Name).Value) Then totalMAI = CDbl(row.Cells(Me.dgtMaio.Name).Value)
        If IsNumeric(row.Cells(Me.dgtJunho.Name).Value) Then totalJUN = CDbl(row.Cells(Me.dgtJunho.Name).Value)
        If IsNumeric(row.Cells(Me.dgtJulho.Name).Value) Then totalJUL = CDbl(row.Cells(Me.dgtJulho.Name).Value)
        If IsNumeric(row.Cells(Me.dgtAgosto.Name).Value) Then totalAGO = CDbl(row.Cells(Me.dgtAgosto.Name).Value)
        row.Cells(Me.dgtTotal.Name).Value = totalSET + totalOUT + totalNOV + totalDEZ + totalJAN + totalFEV + totalMAR + totalABR + totalMAI + totalJUN + totalJUL + totalAGO
    End Sub

    ''' <summary>
    ''' Locks the month cells that fall outside the person's start and end dates, marking each with
    ''' ReadOnly and a light grey background. Its flags are only ever set to True, so a month is
    ''' locked if either date excludes it, and nothing here unlocks a cell.
    ''' </summary>
    Private Sub CheckBloqueioCelula(row As DataGridViewRow, r As InovarServices.DALDTOsPESSOAL.DTOPessoalReact)
        Dim BloquearSetembro As Boolean = False
        Dim BloquearOutubro As Boolean = False
        Dim BloquearNovembro As Boolean = False
        Dim BloquearDezembro As Boolean = False
        Dim BloquearJaneiro As Boolean = False
        Dim BloquearFevereiro As Boolean = False
        Dim BloquearMarco As Boolean = False
        Dim BloquearAbril As Boolean = False
        Dim BloquearMaio As Boolean = False
        Dim BloquearJunho As Boolean = False
        Dim BloquearJulho As Boolean = False
        Dim BloquearAgosto As Boolean = False

        ' A year of 1900 or earlier, including the default DateTime value, counts as no start date
        ' and locks nothing.
        If r._DataInicioRB.Year > 1900 Then
            ' A month is locked when the start falls on or after the first day of the next month.
            ' With _AnoLetivo Y, a start on the 15th of November of Y locks September and October
            ' and leaves November open.
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo, 10, 1).Date Then BloquearSetembro = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo, 11, 1).Date Then BloquearOutubro = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo, 12, 1).Date Then BloquearNovembro = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 1, 1).Date Then BloquearDezembro = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 2, 1).Date Then BloquearJaneiro = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 3, 1).Date Then BloquearFevereiro = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 4, 1).Date Then BloquearMarco = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 5, 1).Date Then BloquearAbril = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 6, 1).Date Then BloquearMaio = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 7, 1).Date Then BloquearJunho = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 8, 1).Date Then BloquearJulho = True
            If r._DataInicioRB.Date >= New DateTime(_AnoLetivo + 1, 9, 1).Date Then BloquearAgosto = True
        End If

        ' The end date uses the same 1900 cutoff, so an unset end date locks nothing.
        If r._DataFimRB.Year > 1900 Then
            ' A month is locked when the end falls before its first day. With _AnoLetivo Y, an end
            ' on the 10th of March of Y+1 locks April through August and leaves March open.
            If r._DataFimRB.Date < New DateTime(_AnoLetivo, 9, 1).Date Then BloquearSetembro = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo, 10, 1).Date Then BloquearOutubro = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo, 11, 1).Date Then BloquearNovembro = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo, 12, 1).Date Then BloquearDezembro = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 1, 1).Date Then BloquearJaneiro = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 2, 1).Date Then BloquearFevereiro = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 3, 1).Date Then BloquearMarco = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 4, 1).Date Then BloquearAbril = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 5, 1).Date Then BloquearMaio = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 6, 1).Date Then BloquearJunho = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 7, 1).Date Then BloquearJulho = True
            If r._DataFimRB.Date < New DateTime(_AnoLetivo + 1, 8, 1).Date Then BloquearAgosto = True
        End If

        ' PreencheLinha and the ReadOnly row test in DGPessoal_CellValidated both rely on these
        ' read-only flags; the grey colour only marks them for the user.
        If BloquearSetembro Then
            row.Cells(dgtSetembro.Name).ReadOnly = True
            row.Cells(dgtSetembro.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearOutubro Then
            row.Cells(dgtOutubro.Name).ReadOnly = True
            row.Cells(dgtOutubro.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearNovembro Then
            row.Cells(dgtNovembro.Name).ReadOnly = True
            row.Cells(dgtNovembro.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearDezembro Then
            row.Cells(dgtDezembro.Name).ReadOnly = True
            row.Cells(dgtDezembro.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearJaneiro Then
            row.Cells(dgtJaneiro.Name).ReadOnly = True
            row.Cells(dgtJaneiro.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearFevereiro Then
            row.Cells(dgtFevereiro.Name).ReadOnly = True
            row.Cells(dgtFevereiro.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearMarco Then
            row.Cells(dgtMarco.Name).ReadOnly = True
            row.Cells(dgtMarco.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearAbril Then
            row.Cells(dgtAbril.Name).ReadOnly = True
            row.Cells(dgtAbril.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearMaio Then
            row.Cells(dgtMaio.Name).ReadOnly = True
            row.Cells(dgtMaio.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearJunho Then
            row.Cells(dgtJunho.Name).ReadOnly = True
            row.Cells(dgtJunho.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearJulho Then
            row.Cells(dgtJulho.Name).ReadOnly = True
            row.Cells(dgtJulho.Name).Style.BackColor = Color.LightGray
        End If
        If BloquearAgosto Then
            row.Cells(dgtAgosto.Name).ReadOnly = True
            row.Cells(dgtAgosto.Name).Style.BackColor = Color.LightGray
        End If

    End Sub

End Class
