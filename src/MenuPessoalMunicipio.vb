' Lists municipal staff in a grid and shows a read-only detail panel, TabPPessoal1, for the
' selected person. PopulateForm sets the session years, hides the panel and loads the grid.
' Loading a person from a grid click, a single-row load or a search always goes through
' FillDadosNaoDocente. That method fills the panel, then hides its tabs and buttons. The Inicio
' flag keeps the checkbox and search handlers idle while PopulateForm runs. _ListaP holds the last
' list loaded and is also handed to the access-control dialog.
Imports System.Web
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Extensions
Imports Gizmox.WebGUI.Forms

Partial Public Class MenuPessoalMunicipio
	Inherits UserControlWithAnoLectivo


	Private ServicoPessoal As New InovarServices.Pessoal.PessoalMunicipiosService
	''' <summary>
	''' True only while PopulateForm runs, so the chkInativo click and search handlers exit early
	''' instead of reloading or searching.
	''' </summary>
	Dim Inicio As Boolean = True
	Private _ListaP As New List(Of DTOListaPessoal)

	Public Sub PopulateForm()
		Inicio = True

		Dim UserName As String = CType(HttpContext.Current.Session("MyUserName"), String)

		Vars.Variaveis.PreencheDadosUtilizador(UserHelper.Roles, UserName)

		AnoCivil = UserHelper.AnoCivilPrograma
		Anolectivo = UserHelper.AnoLetivoAtivoNaSessao
		' This must be set before FillDGListaPessoal, because a single-row list loads the panel at
		' once and FillDadosNaoDocente reads AnoCivilAtivoNaSessao.
		UserHelper.AnoCivilAtivoNaSessao = AnoCivil

		HideTabs()
		TabPPessoal1.Visible = False
		FillDGListaPessoal()
		Inicio = False
	End Sub
	Public Sub FillDGListaPessoal()
		DGListaProfessores.Clear()
		Label1.Visible = True
		TxtNumeroProcesso.Visible = True

		' The service receives the negation of the checkbox, so ticking chkInativo passes False.
		_ListaP = ServicoPessoal.GetListaPessoal_PortalMunicipio(Not chkInativo.Checked)


		For Each BE As DTOListaPessoal In _ListaP
			DGListaProfessores.Rows.Add(BE.NumProcesso, BE.Nome, BE.Docente)
			' Each row keeps its DTO in Tag, so clicks and searches can read PK_Pessoal,
			' NIF_Funcionario and Campo_Extra without another service call.
			DGListaProfessores.LastRow().Tag = BE
		Next

        ' When only one person is listed, that person is selected and loaded without a click.
        If DGListaProfessores.Rows.Count = 1 Then
            DGListaProfessores.CurrentCell = DGListaProfessores.Rows(0).Cells(1)
            Dim BE As DTOListaPessoal = CType(DGListaProfessores.Rows(0).Tag, DTOListaPessoal)
            FillDadosNaoDocente(BE.PK_Pessoal)

        End If
	End Sub

	Public Sub DGListaProfessores_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaProfessores.CellClick
		' A RowIndex of -1 is the header row, which has no DTO in its Tag.
		If e.RowIndex <> -1 Then
			Dim irow As Integer = e.RowIndex
			Dim BE As DTOListaPessoal = CType(DGListaProfessores.Rows(irow).Tag, DTOListaPessoal)
			FillDadosNaoDocente(BE.PK_Pessoal)
		End If
	End Sub

    Private Sub FillDadosNaoDocente(IDFuncionario As Integer)

        Cursor = Cursors.WaitCursor

        ' Nothing for an Integer is 0, so a PK_Pessoal of 0 leaves the panel unchanged.
        If IDFuncionario = Nothing Then Exit Sub

        TabPPessoal1.AnoCivil = UserHelper.AnoCivilAtivoNaSessao 'Não terá de ser tirado
        TabPPessoal1.Anolectivo = Anolectivo

        TabPPessoal1.PopulateForm(IDFuncionario, False)

        ' Runs again after TabPPessoal1.PopulateForm, so the save button and the excluded tabs
        ' stay hidden after each load.
        HideTabs()

        ' Each tab is disabled and then has its buttons hidden. PAFaltas only has its buttons
        ' hidden.
        TabPPessoal1.TabDadosPessoais1.SetEnabledTo(False)
        RecurseDisable(TabPPessoal1.TabDadosPessoais1, False) 'Retira os botões
        TabPPessoal1.TabDadosProfissionais.SetEnabledTo(False)
        RecurseDisable(TabPPessoal1.TabDadosProfissionais, False)

        TabPPessoal1.TabFiscal1.SetEnabledTo(False)
        RecurseDisable(TabPPessoal1.TabFiscal1, False)

        TabPPessoal1.TabCurriculo.SetEnabledTo(False)
        RecurseDisable(TabPPessoal1.TabCurriculo, False)

        RecurseDisable(TabPPessoal1.PAFaltas, False)

        TabPPessoal1.TabTempoServico.SetEnabledTo(False)
        RecurseDisable(TabPPessoal1.TabTempoServico, False)

        TabPPessoal1.TabDocumentos1.SetEnabledTo_2(False)
        RecurseDisable(TabPPessoal1.TabDocumentos1, False)

        TabPPessoal1.MenuHorarioPessoalNaoDocente1.SetReadOnly(False)


        TabPPessoal1.Visible = True

        Cursor = Cursors.Default

    End Sub


	''' <summary>
	''' Walks the tree depth-first and changes only the Visible property of Button controls. Other
	''' controls keep their state.
	''' </summary>
	Private Sub RecurseDisable(container As Control, state As Boolean)
		For Each ctrl As Control In container.Controls
			If ctrl.HasChildren Then
				RecurseDisable(ctrl, state)
			End If
			If TypeOf (ctrl) Is Button Then
				ctrl.Visible = state
			End If
		Next
	End Sub
	Private Sub HideTabs()
		TabPPessoal1.btnGravar.Visible = False
		TabPPessoal1.TabPHoraioD.Visible = False

		TabPPessoal1.TabPProgCarreira.Visible = False
		TabPPessoal1.TabValidacao.Visible = False
		TabPPessoal1.TabPTransferenciaPessoal.Visible = False
        TabPPessoal1.TabPTransferenciaDocenteIGEFE.Visible = False
    End Sub

	Private Sub chkNaoActivo_Click(sender As Object, e As EventArgs) Handles chkInativo.Click
		If Inicio Then Exit Sub

		FillDGListaPessoal()
	End Sub

	Private Sub TxtNumeroProcesso_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
		If Trim(TxtNumeroProcesso.Text) = "" Or Inicio Then Exit Sub

		AplicaFiltro()

	End Sub

	Private Sub AplicaFiltro()

		Cursor = Cursors.WaitCursor

		Dim encontrou As Boolean = False

		Dim _Lista As New List(Of DTOProcuraPessoal)

		' A numeric entry first looks for an exact process number or NIF match, which is loaded at
		' once. Otherwise, people whose Campo_Extra contains the digits are collected. For
		' example, 123 collects a document "AB1234".
		If IsNumeric(TxtNumeroProcesso.Text) Then

			Dim nProc As Long = CType(TxtNumeroProcesso.Text, Long)

			For Each Row As DataGridViewRow In DGListaProfessores.Rows
				Dim BE As DTOListaPessoal = CType(Row.Tag, DTOListaPessoal)

				' The text has been converted to Long, so leading zeros are dropped: "0123" is
				' compared as "123".
				If BE.NumProcesso = nProc OrElse BE.NIF_Funcionario = CStr(nProc) Then
					encontrou = True
					DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
					FillDadosNaoDocente(BE.PK_Pessoal)

					Cursor = Cursors.Default
					Exit Sub

                ElseIf BE.Campo_Extra.Contains(CStr(nProc)) Then
                    encontrou = True
                    _Lista.Add(New DTOProcuraPessoal(BE.PK_Pessoal, BE.NumProcesso, "Doc. Identificação: " & BE.Campo_Extra, BE.Nome, BE.Docente))


                End If


			Next


			' This check covers the numeric path, where neither an exact match nor a document
			' match was found.
			If Not encontrou Then
				Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
				Cursor = Cursors.Default
				Exit Sub
			End If

		Else
			' For a name search, every typed word must equal or start some word of the
			' accent-stripped, upper-cased name. For example, "jo sil" matches "JOÃO SILVA", but
			' "jo ana" does not match it. Repeated spaces produce empty words, and an empty word
			' matches any name.
			Dim TxtSplit() As String = Split(StringExt.StripAccents(TxtNumeroProcesso.Text).ToUpper, " ")

			For Each Row As DataGridViewRow In DGListaProfessores.Rows

				Dim BE As DTOListaPessoal = CType(Row.Tag, DTOListaPessoal)

                Dim NomeSplit As List(Of String) = Split(StringExt.StripAccents(BE.Nome).ToUpper, " ").ToList

                Dim encontranome As Boolean = False
                For Each sTexto As String In TxtSplit
                    If NomeSplit.Contains(sTexto) OrElse NomeSplit.Exists(Function(x) x.StartsWith(sTexto)) Then
                        encontranome = True
                    Else
                        encontranome = False
                        Exit For
                    End If
                Next

                If encontranome Then
                    encontrou = True
                    _Lista.Add(New DTOProcuraPessoal(BE.PK_Pessoal, BE.NumProcesso, "", BE.Nome, BE.Docente))
                End If

            Next

		End If

		If Not encontrou Then
			Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
			Cursor = Cursors.Default
			Exit Sub
		End If


        ' A single hit is loaded directly. Several hits open a results dialog whose
        ' EscolheuElemento event calls SeleccionaPessoal.
        If _Lista.Count = 0 Then
			Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
			Cursor = Cursors.Default
			Exit Sub
		ElseIf _Lista.Count = 1 Then
            SeleccionaPessoal(_Lista(0).Processo)
        Else
			Dim t As New JResultadosDaPesquisa
            t.Lista_Resultados = _Lista
            AddHandler t.EscolheuElemento, AddressOf SeleccionaPessoal
            t.PopulateForm()
            t.ShowDialog()
        End If
		Cursor = Cursors.Default
	End Sub
    ''' <summary>
    ''' Finds the row by the process number in the first cell, not by PK_Pessoal, and stops at the
    ''' first match.
    ''' </summary>
    Private Sub SeleccionaPessoal(Processo As Integer)

        For Each Row As DataGridViewRow In DGListaProfessores.Rows

            If CType(Row.Cells(0).Value, Integer) = Processo Then

                DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
                Dim BE As DTOListaPessoal = CType(Row.Tag, DTOListaPessoal)
                FillDadosNaoDocente(BE.PK_Pessoal)

                Exit For
            End If
        Next

    End Sub

    Private Sub btnPesquisa_Click(sender As Object, e As EventArgs) Handles btnPesquisa.Click
		If Trim(TxtNumeroProcesso.Text) = "" Or Inicio Then Exit Sub

		AplicaFiltro()

	End Sub

    ''' <summary>
    ''' The dialog receives the list from the last grid load, so it follows the current chkInativo
    ''' filter.
    ''' </summary>
    Private Sub CmdAcessosSIGE_Click(sender As Object, e As EventArgs) Handles CmdAcessosSIGE.Click
        Dim t As New JControloAcessosSIGE
        t.PopulateForm(_ListaP)
        t.ShowDialog()
    End Sub
End Class
