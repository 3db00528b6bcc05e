' Lists the staff whose recalculated vacation-absence value differs from the current one. The user
' can filter the list by bond (vínculo), tick rows and save the recalculated values through
' TempoServicoService, or export the shown rows to Excel. PopulateForm must run first: it stores
' the DTO list and fills the combo and the grid, while the Inicio flag keeps the combo handler
' from rebuilding the grid during that setup. Each grid row carries its DTO in Tag, which saving
' and export read back.
Imports System.Drawing

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Office

Imports ManageExcel
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarDiretorHelper
Imports InovarMais.Core.Shared

Public Class JRecalculaTempoServFerias_Retif
	Inherits FormBase
	
#Region "Variáveis Locais"

	Private sT As New TempoServicoService
	Private _UtilizadorLOG As String = ""
	''' <summary>
	''' Shared source for both the combo and the grid; Ok removes each saved DTO so that the next
	''' rebuild drops it.
	''' </summary>
	Private _Ldto As List(Of DTOTempoServicoRecalcFerias) = New List(Of DTOTempoServicoRecalcFerias)
	''' <summary>
	''' When not blank, PreencheGrid shows this text in an error popup and leaves the grid empty.
	''' </summary>
	Private _ErroBarraProgresso As String = ""
	''' <summary>
	''' Stays True while PopulateForm runs, so the grid uses the "0" (all bonds) filter and the
	''' combo handler does nothing.
	''' </summary>
	Private Inicio As Boolean = True
	Private PBar As TaskBarEx.FrmProgressBar

#End Region

#Region "Populate"

	''' <summary>
	''' Must be called before the form is used, since every other member reads _Ldto and the grid it
	''' fills.
	''' </summary>
	Public Sub PopulateForm(ByVal Ldto As List(Of DTOTempoServicoRecalcFerias))

		Inicio = True

		_UtilizadorLOG = UserHelper.LogUtilizadorIP
		_Ldto = Ldto
		Me.Text = "RECALCULAR FÉRIAS CONCEDIDAS (Retif.) - Ano Letivo: " & UserHelper.AnoLectivoTexto & ""

		Me.PreencheComboVinculo()

		Me.PreencheGrid()

		Inicio = False

	End Sub

	Private Sub PreencheComboVinculo()

		cmbVinculo.DataSource = Nothing
		cmbVinculo.Items.Clear()

		Dim mda As New DataTable
		mda.Columns.Add("ID", GetType(String))
		mda.Columns.Add("Valor", GetType(String))

		' "0" is the no-filter row; PreencheGrid treats the value "0" as showing every bond.
		mda.Rows.Add("0", "<Vínculo>")

		' Distinct drops repeated bond names, so a bond shared by many DTOs appears only once.
		Dim LVin As List(Of String) = (From x As DTOTempoServicoRecalcFerias In _Ldto Select x._NomeVinculo).Distinct.ToList
		LVin.Sort()

		For Each sVin As String In LVin
			mda.Rows.Add(sVin, sVin)
		Next

		mda.AcceptChanges()

		Gui.FillCombo(cmbVinculo, mda, "Valor", "ID")
		cmbVinculo.SelectedIndex = 0
		' The tag never matches "0", so the first selection after setup always rebuilds the grid,
		' even when the "0" row is chosen again.
		cmbVinculo.Tag = "-1000"

	End Sub

	Private Sub PreencheGrid()

		DGTempoServico.Clear()

		If Trim(_ErroBarraProgresso) <> "" Then
			OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
			Return
		End If

		Me.Cursor = Cursors.WaitCursor

		Dim SSelVin As String = "0"
		If Inicio = False Then
			If Not cmbVinculo.SelectedItem Is Nothing Then
				SSelVin = cmbVinculo.SelectedValue
			End If
		End If

		For Each dto As DTOTempoServicoRecalcFerias In _Ldto
			' Rows whose current and recalculated absences are equal are skipped. For example, 3
			' and 3 is hidden, and 3 and 5 is shown.
			If (dto._FeriasFaltasAtual <> dto._FeriasFaltasRecalc) Then
				If SSelVin = "0" OrElse dto._NomeVinculo = SSelVin Then
					' When _Recalculou is False, the four recalculated cells stay blank, and Ok
					' uses those blanks to skip the row. "(*) " marks DTOs with _JaCorreuAuxilio
					' set.
					DGTempoServico.Rows.Add(dto._NumProcesso, If(dto._JaCorreuAuxilio, "(*) ", "") & dto._Nome, If(dto._Docente, "D", "ND"), dto._FeriasConcedidasAtual,
											dto._FeriasAcumuladasAtual, dto._FeriasGozadasAtual, dto._FeriasFaltasAtual, dto._Recalculou,
											If(dto._Recalculou = True, CStr(dto._FeriasConcedidasRecalc), ""),
											If(dto._Recalculou = True, CStr(dto._FeriasAcumuladasRecalc), ""),
											If(dto._Recalculou = True, CStr(dto._FeriasGozadasRecalc), ""),
											If(dto._Recalculou = True, CStr(dto._FeriasFaltasRecalc), ""))
					DGTempoServico.LastRow.Tag = dto
				End If
			End If
		Next

		Me.Cursor = Cursors.Default

	End Sub

#End Region

#Region "Grava Valores"

	Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

		If GetTotalRegistosRecalcular() = 0 Then
			Me.Cursor = Cursors.Default
			MostraMessageBox("Validação", "Não indicou nenhum registo")
			Return
		End If

		' Saving happens only in Ok, which runs when the user answers yes.
		Dim YNMsg = New MyYesOrNoMessageBox With {.TituloMensagem = "Atualizar valores", .ConteudoMensagem = "Atualizar registos assinalados ?"}
		AddHandler YNMsg.BotaoSimClicked, AddressOf Ok
		YNMsg.ShowDialog()

	End Sub
	Private Function GetTotalRegistosRecalcular() As Integer

		Dim Total As Integer = 0

		For Each dr As DataGridViewRow In DGTempoServico.Rows
			If CBool(dr.Cells(dgtchkProcessar.Name).Value) Then
				Total += 1
			End If
		Next

		Return Total

	End Function

	Private Sub Ok()

		Me.Cursor = Cursors.WaitCursor

		For Each dr As DataGridViewRow In DGTempoServico.Rows
			If CBool(dr.Cells(dgtchkProcessar.Name).Value) Then
				' Only ticked rows with all four recalculated cells filled, meaning _Recalculou
				' was True, are persisted.
				If dr.Cells(dgtConcedidasRecalc.Name).Value.ToString <> "" AndAlso dr.Cells(dgtAcumuladaRecalc.Name).Value.ToString <> "" AndAlso
				   dr.Cells(dgtGozadasRecalc.Name).Value.ToString <> "" AndAlso dr.Cells(dgtFaltasRecalc.Name).Value.ToString <> "" Then
					Dim dto As DTOTempoServicoRecalcFerias = dr.Tag
					' The log label is cut to 50 characters, so a long user/IP string is
					' truncated.
					sT.UpdateFeriasTempoServico_Auxilio(dto, Strings.Left("A.R.F.RET." & "-" & _UtilizadorLOG, 50))
					' The loop walks grid rows, not _Ldto, so removing from the list here does not
					' disturb the iteration.
					_Ldto.Remove(dto)
				End If
			End If
		Next

		PreencheGrid()

		' After a single save the button stays hidden for the rest of the form's life.
		btnGravar.Visible = False

		Me.Cursor = Cursors.Default

	End Sub

#End Region

#Region "Excel"

	Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click

		If DGTempoServico.Rows.Count = 0 Then Return

		Me.Cursor = Cursors.WaitCursor

		Dim MdaDados As New DataTable()

		MdaDados.Columns.Add("Processo", GetType(Integer))
		MdaDados.Columns.Add("Nome", GetType(String))
		MdaDados.Columns.Add("Tipo", GetType(String))
		MdaDados.Columns.Add("Vinculo", GetType(String))
		MdaDados.Columns.Add("Férias Concedidas Atual", GetType(Double))
		MdaDados.Columns.Add("Férias Acumuladas Atual", GetType(Double))
		MdaDados.Columns.Add("Férias Gozadas Atual", GetType(Double))
		MdaDados.Columns.Add("Férias Faltas Atual", GetType(Double))
		MdaDados.Columns.Add("Recalculou", GetType(String))
		MdaDados.Columns.Add("Férias Concedidas Recalc.", GetType(String))
		MdaDados.Columns.Add("Férias Acumuladas Recalc.", GetType(String))
		MdaDados.Columns.Add("Férias Gozadas Recalc.", GetType(String))
		MdaDados.Columns.Add("Férias Faltas Recalc.", GetType(String))
		MdaDados.AcceptChanges()

		For Each dr As DataGridViewRow In DGTempoServico.Rows
			Dim DTO As DTOTempoServicoRecalcFerias = dr.Tag
			' Only the rows currently shown, after the bond filter, are exported. The recalculated
			' columns are string columns because their cells may be blank.
			MdaDados.Rows.Add(DTO._NumProcesso, DTO._Nome, If(DTO._Docente, "D", "ND"), DTO._NomeVinculo,
							  DTO._FeriasConcedidasAtual, DTO._FeriasAcumuladasAtual, DTO._FeriasGozadasAtual, DTO._FeriasFaltasAtual,
							  If(DTO._Recalculou, "Sim", "Não"), CStr(dr.Cells(dgtConcedidasRecalc.Name).Value),
							  CStr(dr.Cells(dgtAcumuladaRecalc.Name).Value), CStr(dr.Cells(dgtGozadasRecalc.Name).Value), CStr(dr.Cells(dgtFaltasRecalc.Name).Value))
		Next

		Me.SendFile(MdaDados.ExportToNewByteArrayExcel, "RecalculoFeriasConcedias.xls", DownloadContentType.Excel)

		Me.Cursor = Cursors.Default

	End Sub

#End Region

#Region "Seleciona Todos"

	Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
		For Each dr As DataGridViewRow In DGTempoServico.Rows
			' Affects only the rows shown under the current filter.
			dr.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
		Next
	End Sub

#End Region

	Private Sub cmbVinculo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbVinculo.SelectedValueChanged
		If Inicio = False Then
			If Not cmbVinculo.SelectedItem Is Nothing Then
				' Comparing with the tag rebuilds the grid only when the selected value actually
				' changes.
				If CStr(cmbVinculo.Tag) <> CStr(cmbVinculo.SelectedValue) Then
					cmbVinculo.Tag = CStr(cmbVinculo.SelectedValue)
					PreencheGrid()
				End If
			End If
		End If
	End Sub

End Class
