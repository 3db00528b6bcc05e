' Loads, shows and edits one record per person of extra-hour values for a given month of the
' session's active civil year, and exports them to an Excel file. PopulateForm fills _lstDados
' from ConfigHorasExtraPessoalService, Filtra narrows that list and FillDG draws it, with each
' grid row holding its record in Tag. Cell edits are written straight into those tagged records,
' and the edited people's Fk_Pessoal keys gather in _hashAlteradosFkPessoal until btnGravar sends
' the matching records back to the service. WarningOnDirty flags the save button while edits are
' unsaved. PopulateForm has to run first, since it sets _mes and fills the list that every other
' step reads.
Imports Gizmox.WebGUI.Forms
Imports InovarServices

Public Class CtrConfHorasExtra
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Single service instance used to load (GetConfiguracoes), delete (DeleteConfiguracao) and
    ''' save (SaveConfiguracoes) the records.
    ''' </summary>
    Private _serv As New InovarServices.Pessoal.ConfigHorasExtraPessoalService

    ''' <summary>
    ''' True only while PopulateForm is running; no code here reads it.
    ''' </summary>
    Private _inicio As Boolean
    ''' <summary>
    ''' Month given to PopulateForm; it selects the records to load, goes into new records and forms
    ''' part of the export file name.
    ''' </summary>
    Private _mes As Integer

    ''' <summary>
    ''' Fk_Pessoal of every record edited since the last save; being a set, repeated edits to one
    ''' person count once, and records with Fk_Pessoal 0 never enter it, so they are never sent by
    ''' btnGravar_Click.
    ''' </summary>
    Private _hashAlteradosFkPessoal As New HashSet(Of Integer)

    ''' <summary>
    ''' Full, unfiltered result of the last load; because the DTO is a reference type, the lists
    ''' from Filtra and the row Tags point to these same objects, so grid edits change them in
    ''' place.
    ''' </summary>
    Private _lstDados As New List(Of DALDTOsPESSOAL.DTOConfHorasExtraPessoal)

    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(mes As Integer)
        _inicio = True
        _mes = mes

        ' Warnings are enabled and the template reset while loading, then disabled at the end, so
        ' the form opens in the clean state.
        dirtyWarning.SetWarningsToEnableTo(True)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' When UserHelper.DordaNor is True, only the header text changes to Luanda and Portugal.
        ' The columns and fields stay the same.
        If UserHelper.DordaNor = True Then
            lblDiurnas_L.Text = "Luanda"
            lblDiurnas_L_AA.Text = "Luanda"
            lblDiurnas_NL.Text = "Luanda"
            lblDiurnas_NL_AA.Text = "Luanda"

            lblNoturnas_L.Text = "Portugal"
            lblNoturnas_L_AA.Text = "Portugal"
            lblNoturnas_NL.Text = "Portugal"
            lblNoturnas_NL_AA.Text = "Portugal"

        End If


        ' With an active year of 2024, the labels read 2024 and 2023; the NL labels copy the L
        ' ones.
        lblAnoL.Text = UserHelper.AnoCivilAtivoNaSessao.ToString
        lblAnoAnteriorL.Text = (UserHelper.AnoCivilAtivoNaSessao - 1).ToString

        lblAnoNL.Text = lblAnoL.Text
        lblAnoAnteriorNL.Text = lblAnoAnteriorL.Text

        ' CarregaDados must come before Filtra, which reads _lstDados.
        CarregaDados()
        FillDG(Filtra)
        ' The Excel button appears only if at least one loaded record has a positive
        ' Pk_PessoalHorasExtra, matching the export, which skips records whose key is 0.
        If _lstDados.Exists(Function(x) x.Pk_PessoalHorasExtra > 0) Then
            CmdExcel.Visible = True
        Else
            CmdExcel.Visible = False
        End If

        _inicio = False

        dirtyWarning.SetWarningsToEnableTo(False)

    End Sub

    Private Sub CarregaDados()
        ' Replaces the whole list with new objects for the school, active year and month, so rows
        ' tagged with the old objects no longer reach btnGravar_Click until FillDG runs again.
        _lstDados = _serv.GetConfiguracoes(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao, _mes)
    End Sub

    Private Sub FillDG(lst As List(Of DALDTOsPESSOAL.DTOConfHorasExtraPessoal))

        ' The grid is cleared first so refilling never duplicates rows.
        DGLista.Clear()

        For Each nf As DALDTOsPESSOAL.DTOConfHorasExtraPessoal In lst

            ' Values are added in grid column order: Processo, Nome, then the L, LR, H and H_AA
            ' hour groups; CellValidated maps column indexes back to these same properties.
            DGLista.Rows.Add(nf.Processo,
                             nf.Nome,
                             nf.Horas1D_L,
                             nf.Horas2D_L,
                             nf.Horas1N_L,
                             nf.Horas2N_L,
                             nf.Horas1D_LR,
                             nf.Horas2D_LR,
                             nf.Horas1N_LR,
                             nf.Horas2N_LR,
                             nf.Horas1H_D,
                             nf.Horas2H_D,
                             nf.Horas1H_N,
                             nf.Horas2H_N,
                             nf.Horas1H_D_AA,
                             nf.Horas2H_D_AA,
                             nf.Horas1H_N_AA,
                             nf.Horas2H_N_AA)

            ' The Tag is the only link from a row back to its record, used by edits, deletion and
            ' export.
            DGLista.LastRow.Tag = nf

        Next

    End Sub


    Private Function Filtra() As List(Of DALDTOsPESSOAL.DTOConfHorasExtraPessoal)

        Me.Cursor = Cursors.WaitCursor

        ' The search text is lowered once so the name match ignores case.
        Dim p As String = txtProcurar.Text.ToLower

        ' An empty search keeps every record, as Contains("") is always True; a search of "123"
        ' keeps records whose Processo is exactly 123 or whose name contains "123".
        Dim lst As List(Of DALDTOsPESSOAL.DTOConfHorasExtraPessoal) = _lstDados.FindAll(Function(x) CStr(x.Processo) = p OrElse x.Nome.ToLower.Contains(p))

        ' When checked, only records whose TemHoras is True stay.
        If chkApenasComHoras.Checked = True Then
            lst = lst.FindAll(Function(x) x.TemHoras)
        End If

        Me.Cursor = Cursors.Default

        Return lst

    End Function

    Private Sub btnAdicionar_Click(sender As Object, e As EventArgs)
        ' A blank record: zero keys and hours, the current month and an empty string.
        Dim nv As New DALDTOsPESSOAL.DTOConfHorasExtraPessoal(0, _
                                                              0, _
                                                              _mes, _
                                                              0, _
                                                              0, _
                                                              0, _
                                                              0, _
                                                              0, _
                                                              0, _
                                                              0, _
                                                              0, _
                                                              "", _
                                                              0,
                                                              0,
                                                              0,
                                                              0,
                                                              0,
                                                              0,
                                                              0,
                                                              0,
                                                              0)

        AbreEdita(nv)

    End Sub

    Private Sub Apaga(row As DataGridViewRow)

        ' TryCast leaves nf as Nothing for a row without a record, so such rows are ignored.
        Dim nf As DALDTOsPESSOAL.DTOConfHorasExtraPessoal = TryCast(row.Tag, DALDTOsPESSOAL.DTOConfHorasExtraPessoal)

        If Not nf Is Nothing Then
            ' The row is removed only when the service reports success; _lstDados keeps the record
            ' until the next CarregaDados.
            If _serv.DeleteConfiguracao(nf.Pk_PessoalHorasExtra) = True Then
                DGLista.Rows.Remove(row)
            Else
                Utils.MostraMessageBox("Erro", "Erro ao eliminar registo")
            End If
        End If

    End Sub

    Private Sub AbreEdita(info As DALDTOsPESSOAL.DTOConfHorasExtraPessoal)

    End Sub

    ''' <summary>
    ''' Reloads from the service and redraws with the current search and checkbox filter.
    ''' </summary>
    Private Sub Gravou(info As DALDTOsPESSOAL.DTOConfHorasExtraPessoal)
        CarregaDados()
        FillDG(Filtra)
    End Sub

    Private Sub DGLista_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGLista.CellContentClick
        ' Index -1 is the header row, so header clicks are ignored.
        If e.RowIndex >= 0 Then

            Dim row As DataGridViewRow = DGLista.Rows(e.RowIndex)

        End If
    End Sub

    ''' <summary>
    ''' The search is applied only when Enter is pressed, not on each keystroke.
    ''' </summary>
    Private Sub txtProcurar_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtProcurar.EnterKeyDown

        FillDG(Filtra)

    End Sub

    Private Sub DGLista_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGLista.CellBeginEdit

    End Sub

    Private Sub DGLista_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGLista.CellValidated
        If e.RowIndex >= 0 Then
            ' The indexes of the 16 hour columns; edits in any other column, such as Processo or
            ' Nome, change nothing and do not mark the form dirty.
            If New HashSet(Of Integer)({dgthora1_D.Index,
                                        dgthora2_D.Index,
                                        dgthora1_N.Index,
                                        dgthora2_N.Index,
                                        dgthora1_D_AA.Index,
                                        dgthora2_D_AA.Index,
                                        dgthora1_N_AA.Index,
                                        dgthora2_N_AA.Index,
                                        dgtH1D_L.Index,
                                        dgtH2D_L.Index,
                                        dgtH1N_L.Index,
                                        dgtH2N_L.Index,
                                        dgtH1D_LR.Index,
                                        dgtH2D_LR.Index,
                                        dgtH1N_LR.Index,
                                        dgtH2N_LR.Index}).Contains(e.ColumnIndex) = True Then

                Dim row As DataGridViewRow = DGLista.Rows(e.RowIndex)

                Dim nf As DALDTOsPESSOAL.DTOConfHorasExtraPessoal = CType(row.Tag, DALDTOsPESSOAL.DTOConfHorasExtraPessoal)

                ' The typed text is passed through Utils.CDoublePontosParaVirgula, written back to
                ' the cell as a string and then read back as a Double, so the cell and the record
                ' hold the same value.
                Dim s As String = CType(row.Cells(e.ColumnIndex).Value, String)
                row.Cells(e.ColumnIndex).Value = CStr(Utils.CDoublePontosParaVirgula(s))

                Dim r As Double = CType(row.Cells(e.ColumnIndex).Value, Double)


                ' Each hour column sets its own DTO property; as row.Tag is the object held in
                ' _lstDados, the change reaches the list that btnGravar_Click saves.
                Select Case e.ColumnIndex
                    Case dgtH1D_L.Index
                        nf.Horas1D_L = r
                    Case dgtH2D_L.Index
                        nf.Horas2D_L = r
                    Case dgtH1N_L.Index
                        nf.Horas1N_L = r
                    Case dgtH2N_L.Index
                        nf.Horas2N_L = r

                    Case dgtH1D_LR.Index
                        nf.Horas1D_LR = r
                    Case dgtH2D_LR.Index
                        nf.Horas2D_LR = r
                    Case dgtH1N_LR.Index
                        nf.Horas1N_LR = r
                    Case dgtH2N_LR.Index
                        nf.Horas2N_LR = r

                    Case dgthora1_D.Index
                        nf.Horas1H_D = r
                    Case dgthora2_D.Index
                        nf.Horas2H_D = r
                    Case dgthora1_N.Index
                        nf.Horas1H_N = r
                    Case dgthora2_N.Index
                        nf.Horas2H_N = r

                    Case dgthora1_D_AA.Index
                        nf.Horas1H_D_AA = r
                    Case dgthora2_D_AA.Index
                        nf.Horas2H_D_AA = r
                    Case dgthora1_N_AA.Index
                        nf.Horas1H_N_AA = r
                    Case dgthora2_N_AA.Index
                        nf.Horas2H_N_AA = r

                End Select


                ' Only records linked to a person are queued for saving.
                If nf.Fk_Pessoal > 0 Then
                    _hashAlteradosFkPessoal.Add(nf.Fk_Pessoal)
                End If

                ' Marks btnGravar as having unsaved changes.
                dirtyWarning.SetWarningsToEnableTo(True)

            End If
        End If

    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Searches the full _lstDados, not just the filtered rows, so edits hidden by the current
        ' filter are still saved.
        Dim l As List(Of DALDTOsPESSOAL.DTOConfHorasExtraPessoal) = _lstDados.FindAll(Function(x) _hashAlteradosFkPessoal.Contains(x.Fk_Pessoal) AndAlso x.Fk_Pessoal > 0)
        _serv.SaveConfiguracoes(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao, l, UserHelper.LogUtilizadorIP)
        ' The set and warning are reset after the save call, and the grid is not reloaded.
        _hashAlteradosFkPessoal.Clear()
        dirtyWarning.SetOriginalWarningControlTemplate()
        dirtyWarning.SetWarningsToEnableTo(False)
    End Sub


    Private Sub CtrConfHorasExtra_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Makes btnGravar the control that shows the warning and DGLista the control watched for
        ' changes.
        Me.dirtyWarning.SetWarningControl(btnGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {DGLista})
    End Sub

    Private Sub chkApenasComHoras_CheckedChanged(sender As Object, e As EventArgs) Handles chkApenasComHoras.CheckedChanged
        ' Refilters only when the user toggled the box, so setting Checked from code does not
        ' redraw the grid.
        If chkApenasComHoras.Focused = True Then
            FillDG(Filtra)
        End If

    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        Me.Cursor = Cursors.WaitCursor

        Dim anoAtual As Integer = UserHelper.AnoCivilAtivoNaSessao
        Dim anoAnterior As Integer = UserHelper.AnoCivilAtivoNaSessao - 1

        ' Columns follow the DTO order: L goes to the current year LET, LR to the previous year
        ' LET, H to the current year NLET and H_AA to the previous year NLET; in 2024 the first
        ' hour column is "2024_LET_Diurnas_1H".
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("Processo", GetType(String))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add(anoAtual & "_LET_Diurnas_1H", GetType(Double))
        dt.Columns.Add(anoAtual & "_LET_Diurnas_2H", GetType(Double))
        dt.Columns.Add(anoAtual & "_LET_Nocturnas_1H", GetType(Double))
        dt.Columns.Add(anoAtual & "_LET_Nocturnas_2H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_LET:Diurnas_1H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_LET:Diurnas_2H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_LET:Nocturnas_1H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_LET:Nocturnas_2H", GetType(Double))
        dt.Columns.Add(anoAtual & "_NLET_Diurnas_1H", GetType(Double))
        dt.Columns.Add(anoAtual & "_NLET_Diurnas_2H", GetType(Double))
        dt.Columns.Add(anoAtual & "_NLET_Nocturnas_1H", GetType(Double))
        dt.Columns.Add(anoAtual & "_NLET_Nocturnas_2H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_NLET:Diurnas_1H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_NLET:Diurnas_2H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_NLET:Nocturnas_1H", GetType(Double))
        dt.Columns.Add(anoAnterior & "_NLET:Nocturnas_2H", GetType(Double))

        dt.AcceptChanges()

        ' Rows come from the grid, so the export follows the current search and checkbox filter.
        For Each dgr As DataGridViewRow In DGLista.Rows
            Dim dto As DALDTOsPESSOAL.DTOConfHorasExtraPessoal = CType(dgr.Tag, DALDTOsPESSOAL.DTOConfHorasExtraPessoal)

            If dto.Pk_PessoalHorasExtra <> 0 Then
                dt.Rows.Add(dto.Processo,
                            dto.Nome,
                            dto.Horas1D_L,
                            dto.Horas2D_L,
                            dto.Horas1N_L,
                            dto.Horas2N_L,
                            dto.Horas1D_LR,
                            dto.Horas2D_LR,
                            dto.Horas1N_LR,
                            dto.Horas2N_LR,
                            dto.Horas1H_D,
                            dto.Horas2H_D,
                            dto.Horas1H_N,
                            dto.Horas2H_N,
                            dto.Horas1H_D_AA,
                            dto.Horas2H_D_AA,
                            dto.Horas1H_N_AA,
                            dto.Horas2H_N_AA)

            End If

        Next

        ' For 2024 and month 3 the file is named HorasExtras_2024_3.xls.
        Me.SendFile(dt.ExportToNewByteArrayExcel(), "HorasExtras_" & anoAtual & "_" & _mes & ".xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Me.Cursor = Cursors.Default
    End Sub
End Class
