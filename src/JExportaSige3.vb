' Lists staff in a grid, lets the user narrow it to teaching (docentes) or non-teaching staff,
' tick rows, search by number or name, and export the ticked people to SIGE 3.0 through a progress
' form. PopulateForm loads the saved number prefixes and the full staff list into ListaTodos.
' FillLista then rebuilds the grid, storing each person's DTO in the row Tag. BtGravar_Click
' validates and saves the prefixes and asks for confirmation, and a Yes leads to AbreProgresso,
' which collects the ticked rows and hands them to JProgressBarComRetorno. The prefix fields are
' filled in BtGravar_Click and read later in AbreProgresso.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel
Imports Control = Gizmox.WebGUI.Forms.Control

Public Class JExportaSige3
    Inherits FormBase

    ''' <summary>
    ''' Full list loaded by PopulateForm; the docente filters only read from it, so clearing a
    ''' filter restores every person.
    ''' </summary>
    Private ListaTodos As New List(Of DTOListaPessoal)
    ''' <summary>
    ''' Rebuilt from the ticked grid rows each time the export is confirmed.
    ''' </summary>
    Private _ListaExportar As New List(Of DTOListaPessoal)

    Private _WebsServURL As String = ""
    Private _ErroBarraProgresso As String = ""
    Private _ResultExportacao As String = ""

    ''' <summary>
    ''' Validated numeric prefixes from the last BtGravar_Click, or empty when the box was blank;
    ''' passed unchanged to the progress form.
    ''' </summary>
    Private _PrefixoSigeD As String = ""
    Private _PrefixoSigeND As String = ""
    Private _AtualizarFoto As Boolean = False

    ''' <summary>
    ''' True while PopulateForm runs, so the Enter-key search ignores input during loading.
    ''' </summary>
    Private Inicio As Boolean = True

    Private ReadOnly sPessoal As New PessoalService()
    Private ReadOnly sConfig As New ConfiguracoesService()

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click

        ' Reset first so a blank box sends no prefix instead of one kept from an earlier click.
        _PrefixoSigeD = ""
        _PrefixoSigeND = ""

        If Trim(txtPrefixoSigeD.Text) <> "" Then
            ' A non-numeric prefix such as "1A" stops here before anything is saved, while "12" is
            ' accepted.
            If Not IsNumeric(txtPrefixoSigeD.Text) Then
                Utils.MostraMessageBox("Validação", "O Prefixo para docentes tem que ser numérico")
                txtPrefixoSigeD.Focus()
                Exit Sub
            End If
            _PrefixoSigeD = txtPrefixoSigeD.Text
        End If
        If Trim(txtPrefixoSigeND.Text) <> "" Then
            If Not IsNumeric(txtPrefixoSigeND.Text) Then
                Utils.MostraMessageBox("Validação", "O Prefixo para não docentes tem que ser numérico")
                txtPrefixoSigeND.Focus()
                Exit Sub
            End If
            _PrefixoSigeND = txtPrefixoSigeND.Text
        End If

        ' Saved before the confirmation dialog, so the prefixes persist even when the user answers
        ' No.
        sConfig.SavePrefixoProcessoExportarSige(txtPrefixoSigeD.Text, txtPrefixoSigeND.Text, UserHelper.LogUtilizadorIP)

        Dim mensagem = "Exportar Funcionário(s)/Docente(s) para o SIGE 3.0 ?"

        Dim s = ""
        If Trim(txtPrefixoSigeD.Text) <> "" Then
            s = " - Indicou o prefixo do número de processo (Docentes): '" & txtPrefixoSigeD.Text & "'." & vbNewLine
        End If
        If Trim(txtPrefixoSigeND.Text) <> "" Then
            s = s & " - Indicou o prefixo do número de processo (Não Docentes): '" & txtPrefixoSigeND.Text & "'." & vbNewLine
        End If
        ' When any prefix was given, the default question is replaced by a summary of the prefixes
        ' plus a confirmation request.
        If s <> "" Then
            mensagem = s & vbNewLine & "Os números de processo a serem enviados para o SIGE irão ter todos esse prefixo." & vbNewLine
            mensagem = mensagem & vbNewLine & "Confirma a exportação Funcionário(s)/Docente(s) para o SIGE 3.0, com esta configuração ?"

        End If

        Dim y As New MyYesOrNoMessageBox()
        y.TituloMensagem = "SIGE 3.0"
        y.ConteudoMensagem = mensagem
        ' The export only starts from the dialog's Yes button; No leaves the form unchanged.
        AddHandler y.BotaoSimClicked, AddressOf AbreProgresso
        y.ShowDialog()

    End Sub

    Private Sub AbreProgresso()

        _WebsServURL = UserHelper.WebServiceSIGE3
        _ErroBarraProgresso = ""

        _ListaExportar.Clear()
        _AtualizarFoto = chkFoto.Checked

        ' Only rows ticked in the export column and with a non-blank NIF are exported; ticked rows
        ' without a NIF are skipped without notice.
        For Each r As DataGridViewRow In DGListaProfessores.Rows
            If CBool(r.Cells(dgtckbExportar.Name).Value) = True Then
                If Trim(CStr(r.Cells(dgtNif.Name).Value)) <> "" Then
                    Dim f As DTOListaPessoal = DirectCast(r.Tag, DTOListaPessoal)
                    _ListaExportar.Add(f)
                End If
            End If
        Next
        If _ListaExportar.Count = 0 Then
            Utils.MostraMessageBox("SIGE 3.0", "Não indicou nenhum Funcionário/Docente")
            Exit Sub
        End If

        Dim y As New JProgressBarComRetorno()
        ' Uses the prefixes from the most recent BtGravar_Click, which always runs before this
        ' method.
        y.PopulateForm_ExpPessoalSige(_ListaExportar, _PrefixoSigeD, _PrefixoSigeND, _AtualizarFoto)
        y.ShowDialog()

    End Sub

    Private Sub ExportaSige3()
        Try

        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub TerminouProgresso()

        ' Progress errors take priority over the export result text, and success is reported only
        ' when both are blank.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        If Trim(_ResultExportacao) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ResultExportacao, "ERROS")
            Exit Sub
        End If

        Utils.MostraMessageBox("SIGE 3.0", "Registo(s) Sincronizado(s) com Sucesso")

    End Sub

    Private Sub FillLista(ByVal Lista As List(Of DTOListaPessoal))

        Cursor = Cursors.WaitCursor

        ' The grid is cleared and refilled, so export ticks are lost whenever a filter changes the
        ' list.
        Me.DGListaProfessores.Clear()

        For Each Prof In Lista
            ' Column order matters: column 0 is the process number read by SeleccionaPessoal,
            ' column 1 the name used for sorting, and the last column is the export tick, starting
            ' unticked.
            Me.DGListaProfessores.Rows.Add(Prof.NumProcesso, Prof.Nome, Prof.NIF_Funcionario, Prof.Docente, False)
            Me.DGListaProfessores.LastRow.Tag = Prof
        Next

        DGListaProfessores.Sort(DGListaProfessores.Columns(1), ListSortDirection.Ascending)

        Cursor = Cursors.Default

    End Sub

    Public Sub PopulateForm()

        Inicio = True

        Cursor = Cursors.WaitCursor

        ' Item1 is the docentes prefix and Item2 the não docentes prefix.
        Dim rPrefixos = sConfig.GetPrefixoProcessoExportarSige()
        txtPrefixoSigeD.Text = rPrefixos.Item1
        txtPrefixoSigeND.Text = rPrefixos.Item2

        ListaTodos = sPessoal.DaListaPessoal(True, 0)
        FillLista(ListaTodos)

        Cursor = Cursors.Default

        Inicio = False

    End Sub

    Private Sub chkPD_CheckedChanged(sender As Object, e As EventArgs) Handles chkPD.CheckedChanged

        If chkPD.Checked Then

            Cursor = Cursors.WaitCursor

            Dim _ListaDocentes As New List(Of DTOListaPessoal)
            ' Docentes are the entries whose Docente flag is "S".
            For Each f In ListaTodos.Where(Function(x) x.Docente = "S")
                _ListaDocentes.Add(f)
            Next

            FillLista(_ListaDocentes)

            ' Unticking the other box fires its handler, which sees chkPD checked and exits, so
            ' the docentes list shown here is kept.
            chkPND.Checked = False

            Cursor = Cursors.Default

        Else

            ' The other box's handler has already refilled the grid with its own subset, so
            ' refilling with everyone here would overwrite it.
            If chkPND.Checked = True Then
                Exit Sub
            End If

            FillLista(ListaTodos)

        End If

    End Sub

    Private Sub chkPND_CheckedChanged(sender As Object, e As EventArgs) Handles chkPND.CheckedChanged

        If chkPND.Checked Then

            Cursor = Cursors.WaitCursor

            Dim _ListaDocentes As New List(Of DTOListaPessoal)
            ' Non-teaching staff are the entries whose Docente flag is "N".
            For Each f In ListaTodos.Where(Function(x) x.Docente = "N")
                _ListaDocentes.Add(f)
            Next

            FillLista(_ListaDocentes)

            chkPD.Checked = False

            Cursor = Cursors.Default

        Else

            If chkPD.Checked = True Then
                Exit Sub
            End If

            FillLista(ListaTodos)

        End If

    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged

        Cursor = Cursors.WaitCursor

        ' Only affects the rows currently shown, not people hidden by a filter.
        For Each r As DataGridViewRow In DGListaProfessores.Rows
            r.Cells(dgtckbExportar.Name).Value = chkTodos.Checked
        Next

        Cursor = Cursors.Default

    End Sub

    Private Sub TxtNumeroProcesso_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
        If Trim(Me.TxtNumeroProcesso.Text) = "" Or Inicio Then Exit Sub

        AplicaFiltro()
    End Sub

    'aplica filtro e mostra no popup com lista de processos que cumprem filtro
    Private Sub AplicaFiltro()

        Cursor = Cursors.WaitCursor

        Dim processoEncontrado = False
        Dim _ListaProcuraPessoal As New List(Of DTOProcuraPessoal)

        ' A numeric search looks for an exact process number or NIF, and otherwise for the digits
        ' inside Campo_Extra.
        If IsNumeric(Me.TxtNumeroProcesso.Text) Then
            'se procura for numerica procura por numero de processo, NIF ou numero de doc. de identificação (BI, Passaporte)
            Dim Prc = CLng(Me.TxtNumeroProcesso.Text)
            For Each r As DataGridViewRow In Me.DGListaProfessores.Rows
                Dim Prof As DTOListaPessoal = DirectCast(r.Tag, DTOListaPessoal)
                ' An exact match selects that row and ends the search at once, even if earlier
                ' rows matched Campo_Extra; for example, "123" selects the row with NumProcesso
                ' 123.
                If Prof.NumProcesso = Prc OrElse Prof.NIF_Funcionario = CStr(Prc) Then
                    processoEncontrado = True
                    Me.DGListaProfessores.MoveRowAndSelect(r.Index, 0)
                    Cursor = Cursors.Default
                    Exit Sub
                End If
                ' A substring match: every person whose Campo_Extra contains the digits is
                ' collected as a candidate.
                If Prof.Campo_Extra.Contains(CStr(Prc)) Then
                    processoEncontrado = True
                    _ListaProcuraPessoal.Add(New DTOProcuraPessoal(Prof.PK_Pessoal, Prof.NumProcesso, "Doc. Identificação: " & Prof.Campo_Extra, Prof.Nome, Prof.Docente))
                End If

            Next
            If Not processoEncontrado Then
                Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            ' Each typed word must equal or start some word of the name, with accents removed and
            ' both sides uppercased; for example, "jo silva" matches "João Silva" because "JO"
            ' starts "JOAO" and "SILVA" is equal.
            Dim palavras = Split(StringExt.StripAccents(Me.TxtNumeroProcesso.Text).ToUpper, " ")
            For Each r As DataGridViewRow In Me.DGListaProfessores.Rows
                Dim Prof As DTOListaPessoal = DirectCast(r.Tag, DTOListaPessoal)
                Dim nome_desc = Split(StringExt.StripAccents(Prof.Nome).ToUpper, " ").ToList
                Dim encontrado = False
                For Each procura In palavras
                    If nome_desc.Contains(procura) OrElse nome_desc.Exists(Function(x) x.StartsWith(procura)) Then
                        encontrado = True
                    Else
                        ' A single word that does not match rejects the whole name.
                        encontrado = False
                        Exit For
                    End If
                Next
                If encontrado Then
                    processoEncontrado = True
                    _ListaProcuraPessoal.Add(New DTOProcuraPessoal(Prof.PK_Pessoal, Prof.NumProcesso, "", Prof.Nome, Prof.Docente))
                End If
            Next
        End If

        If Not processoEncontrado Then
            Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")

            Cursor = Cursors.Default
            Exit Sub
        End If


        ' One candidate is selected directly, and several open a results popup whose
        ' EscolheuElemento event calls SeleccionaPessoal with the chosen process number.
        Select Case CStr(_ListaProcuraPessoal.Count)
            Case "0"
                Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Cursor = Cursors.Default
                Exit Sub
            Case "1"
                Me.SeleccionaPessoal(_ListaProcuraPessoal(0).Processo)  'unico resultado -> selecciona directamente sem popup
            Case Else

                'mais do que um resultado -> abre popup

                Dim y As New JResultadosDaPesquisa With {.Lista_Resultados = _ListaProcuraPessoal}
                AddHandler y.EscolheuElemento, AddressOf SeleccionaPessoal
                y.PopulateForm()
                y.ShowDialog()
        End Select

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Selects the first grid row whose column 0 equals Processo; if that person is not in the
    ''' current grid, for example because a filter hides them, nothing happens.
    ''' </summary>
    Private Sub SeleccionaPessoal(Processo As Integer)

        For Each r As DataGridViewRow In Me.DGListaProfessores.Rows
            If CInt(r.Cells(0).Value) = Processo Then
                Me.DGListaProfessores.MoveRowAndSelect(r.Index, 0)
                Dim s = DirectCast(DGListaProfessores.Rows(0).Tag, DTOListaPessoal)
                Return
            End If
        Next
    End Sub


End Class
