' Lists staff absence notices that await authorisation for the session's school year and saves a
' decision for each one. PopulateForm fills the decision combo's list and then the grid, keeping
' dirty warnings off while it loads. Each grid row keeps its DTO in Tag, which both the info click
' and Autoriza read back. Saving asks for confirmation first; Autoriza then sends every row marked
' Sim or Não to FaltasService, closes the form and raises GravouAutorizacoes.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal

Public Class JAutorizarFaltasGlobal
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised only when at least one row was saved, after the form has been closed and disposed.
    ''' </summary>
    Public Event GravouAutorizacoes()

    ''' <summary>
    ''' Filled by FillDGListaFaltas; each grid row's Tag points at one of these DTOs.
    ''' </summary>
    Dim _LDtoFaltas As New List(Of DALDTOs.DTORegistoFaltasFuncionario)

    Private sFaltas As New FaltasService

    ''' <summary>
    ''' Start year of the school year; set while filling the grid and passed to the detail forms.
    ''' </summary>
    Private _AnoLetivo As Integer = 0

    Dim dirtyWarning As New WarningOnDirty()

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        ' Warnings stay off while the code fills controls, so loading is not counted as a user
        ' edit; they are turned back on once both fills finish.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.FillComboAutoriza()

        Me.FillDGListaFaltas()

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default
    End Sub


#Region "Load Controls"
    Private Sub FillComboAutoriza()

        Dim Bdt As New DataTable

        Bdt.Columns.Add("ID", GetType(Integer))
        Bdt.Columns.Add("Value", GetType(String))

        ' -1 means no decision, so Autoriza skips the row; 1 saves as authorised and 0 saves as
        ' refused.
        Bdt.Rows.Add({-1, "--"})
        Bdt.Rows.Add({1, "Sim"})
        Bdt.Rows.Add({0, "Não"})

        Bdt.AcceptChanges()

        Gui.FillCombo(Me.cgtCmbAutorizacao, Bdt, "Value", "ID")

    End Sub

    Private Sub FillDGListaFaltas()
        Me.dgtInfo.Image = MyResources.GetIcon(MyResourcesIcons.infoIcon)

        ' Takes the first four characters of the school-year text as the start year; the window
        ' below runs from 1 September of that year to 31 August of the next.
        Me._AnoLetivo = Strings.Left(UserHelper.AnoLectivoTexto, 4)

        Dim ini As Date = New Date(Me._AnoLetivo, 9, 1)
        Dim fim As Date = New Date(Me._AnoLetivo + 1, 8, 31)

        Me._LDtoFaltas = Me.sFaltas.GetFaltasFuncionarioPorAutorizar(ini, fim, UserHelper.AnoCivilAtivoNaSessao())

        For Each dtoFalta In Me._LDtoFaltas
            Dim isDocente As Boolean = (Trim(dtoFalta.Docente) = "S")
            Dim idFalta As Integer = dtoFalta.FK_Falta
            Dim nomeFalta As String = dtoFalta.NomeFalta
            Dim justificacaoWeb As Boolean = dtoFalta.JustificacaoWeb
            Dim tempos As String = "--"

            ' Teachers' ("S") rows show Tempos; other rows show Horas, then "1/2" for a half day, else "--".
            If isDocente Then
                If dtoFalta.Tempos > 0 Then tempos = dtoFalta.Tempos
            ElseIf dtoFalta.Horas > 0 Then
                tempos = dtoFalta.Horas
            ElseIf dtoFalta.Meio_Dia Then
                tempos = "1/2"
            End If

            ' Values follow the grid's column order; the decision cell starts at -1, so a row is
            ' not saved until the user picks Sim or Não.
            Me.DGListaFaltas.Rows.Add({idFalta, nomeFalta, dtoFalta.Data_Comunicacao, tempos, dtoFalta.Motivo_Falta, -1, justificacaoWeb, dtoFalta.Observacoes_Autorizacao})

            Dim ultLinha = Me.DGListaFaltas.LastRow

            ' Autoriza and the info-cell click cast this Tag back to the DTO for its keys.
            ultLinha.Tag = dtoFalta

            ' Only teachers' ("S") rows can have the lesson-plan box changed.
            If Not isDocente Then
                ultLinha.Cells(Me.dgtChkPlanoAulas.Name).ReadOnly = True
            End If
        Next

        Me.DGListaFaltas.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Me.DGListaFaltas.AutoResizeRows()
    End Sub
#End Region

#Region "Reconhecimentos"
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim mBox As New MyYesOrNoMessageBox With {.TituloMensagem = "Autorizar Faltas", _
                                                  .ConteudoMensagem = "Pretende gravar as alterações?"}

        ' Autoriza runs only if the user answers Yes.
        AddHandler mBox.BotaoSimClicked, AddressOf Autoriza

        mBox.ShowDialog()

    End Sub


    Private Sub Autoriza()
        Dim Houve As Boolean = False

        Me.Cursor = Cursors.WaitCursor

        For Each r As DataGridViewRow In Me.DGListaFaltas.Rows
            ' Rows left at -1 are skipped; any value of 0 or more counts as a decision.
            If CInt(r.Cells(Me.cgtCmbAutorizacao.Name).Value) >= 0 Then
                Houve = True

                Dim _DTO As DALDTOs.DTORegistoFaltasFuncionario = r.Tag

                Dim Autorizado As Boolean = CInt(r.Cells(Me.cgtCmbAutorizacao.Name).Value) = 1
                ' The lesson-plan box is only editable on teachers' rows, but its value is sent
                ' for every saved row.
                Dim LeuRegulamento As Boolean = CBool(r.Cells(Me.dgtChkPlanoAulas.Name).Value)
                Dim ObsAutoriza As String = CStr(r.Cells(Me.dgtObservacoesAutorizacao.Name).Value)

                ' The origin text is the prefix plus the user's IP, cut by Mid to at most 50
                ' characters.
                Me.sFaltas.SaveAutorizacaoFaltas(_DTO.FK_ComunicacaoFalta, Autorizado, LeuRegulamento, ObsAutoriza, Mid(String.Concat("A.F.G.G. - ", UserHelper.LogUtilizadorIP), 1, 50))
            End If
        Next

        Me.Cursor = Cursors.Default

        ' With no row marked, the form warns and stays open so the user can still choose.
        If Not Houve Then
            Utils.MostraMessageBox("Aviso", "Não assinalou nenhum registo")
            Exit Sub
        End If

        Me.Close()
        Me.Dispose()

        RaiseEvent GravouAutorizacoes()
    End Sub

    Private Sub DGListaFaltas_CellContentClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaFaltas.CellContentClick

        If DGListaFaltas.CurrentRow IsNot Nothing Then

            ' Row index -1 (header) is ignored; only the info-icon column opens the detail form.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = Me.dgtInfo.Index Then
                Dim dtoFalta As DALDTOs.DTORegistoFaltasFuncionario = DGListaFaltas.CurrentRow.Tag

                Dim isDocente As Boolean = Trim(dtoFalta.Docente) = "S"
                Dim idFuncionario As Integer = dtoFalta._FKPessoal

                ' The Docente flag picks between the teacher and non-teacher communication forms,
                ' which get the same three keys.
                If isDocente Then
                    Dim f As New JComunicacaoDocente With {.PK_ComunicacaoFalta = dtoFalta.FK_ComunicacaoFalta, .Ano_Lectivo = Me._AnoLetivo, .PK_Pessoal = idFuncionario}

                    f.PopulateForm(True)
                    f.ShowDialog()
                Else
                    Dim f As New JComunicacaoNaoDocente With {.PK_ComunicacaoFalta = dtoFalta.FK_ComunicacaoFalta, .Ano_Lectivo = Me._AnoLetivo, .PK_Pessoal = idFuncionario}

                    f.PopulateForm(True)
                    f.ShowDialog()

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Checking sets every row to Sim (1); unchecking resets every row to -1, discarding any
    ''' choices made one by one.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each row As DataGridViewRow In DGListaFaltas.Rows
            If chkTodos.Checked = True Then
                row.Cells(Me.cgtCmbAutorizacao.Name).Value = 1
            Else
                row.Cells(Me.cgtCmbAutorizacao.Name).Value = -1
            End If

        Next
    End Sub
#End Region

    Private Sub JAutorizarFaltasGlobal_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The save button is the control tied to the warning when any control on the form becomes
        ' dirty.
        Me.dirtyWarning.SetWarningControl(Me.btGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

End Class
