' Lets a staff member report a planned absence, either as whole working days or as specific class
' periods, and list the classes it affects. PopulateForm loads the docente list and the report's
' existing disciplines, then clears the date, period and reason inputs. The grid rows carry their
' DTO in Tag. Rows the user deletes are queued in _DisciplinasApagadas and removed from storage
' only after BtGravar_Click saves the report, which then closes the form and raises GravouDados.
' The day-count box and the seven period checkboxes clear each other, so only one mode is active
' at a time.
Imports InovarMais.Core.Web, InovarMais.Core
Imports Gizmox.WebGUI.Common, Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.DALDTOs


Public Class JComunicacaoDocenteComDiscip
#Region " Variáveis Privadas "

    ''' <summary>
    ''' Service used to load, check, save and delete the absence report and its disciplines.
    ''' </summary>
    Dim sFaltas As New FaltasService
    Dim sPessoal As New PessoalService
    Event GravouDados()
    Dim dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' DTOs loaded for PK_ComunicacaoFalta; each one is also stored in the Tag of the grid row that
    ''' shows it.
    ''' </summary>
    Dim _dtoDisciplinas As New List(Of DTOComunicacaoFaltaDisciplina)
    ''' <summary>
    ''' Keys of stored discipline rows that the user deleted, waiting to be removed after the next
    ''' save.
    ''' </summary>
    Dim _DisciplinasApagadas As New List(Of Integer)

    ''' <summary>
    ''' The caller must set this before calling PopulateForm, because it selects which disciplines
    ''' are loaded.
    ''' </summary>
    Dim _PK_ComunicacaoFalta As Integer
    ''' <summary>
    ''' Staff key that the absence is saved for and checked against for existing markings.
    ''' </summary>
    Dim _PK_Pessoal As Integer
    ''' <summary>
    ''' Start year of the school year; BtGravar_Click builds the allowed date range from it.
    ''' </summary>
    Dim _Ano_Lectivo As Integer

#End Region

#Region " Properties "

    <ComponentModel.Browsable(False)> _
    Public Property PK_ComunicacaoFalta() As Integer
        Get
            Return Me._PK_ComunicacaoFalta
        End Get
        Set(ByVal Value As Integer)
            Me._PK_ComunicacaoFalta = Value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property PK_Pessoal() As Integer
        Get
            Return Me._PK_Pessoal
        End Get
        Set(ByVal Value As Integer)
            Me._PK_Pessoal = Value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property Ano_Lectivo() As Integer
        Get
            Return Me._Ano_Lectivo
        End Get
        Set(ByVal Value As Integer)
            Me._Ano_Lectivo = Value
        End Set
    End Property
#End Region

#Region "Métodos Privados"
    ''' <summary>
    ''' Copies the docente dictionary into an ID/Nome table and leaves out the key in
    ''' UserHelper.TipoIDUtilizadorProgramaPKPessoal. The selection is then cleared so no docente is
    ''' picked by default.
    ''' </summary>
    Private Sub FillComboDocentes()
        Dim ListaPessoal As Dictionary(Of Integer, String)
        Dim ListaOrdenada As New DataTable
        ListaOrdenada.Columns.Add("ID", GetType(Integer))
        ListaOrdenada.Columns.Add("Nome", GetType(String))
        ListaPessoal = sPessoal.GetListaPessoalDocente()
        For Each pk As Integer In ListaPessoal.Keys
            If pk <> UserHelper.TipoIDUtilizadorProgramaPKPessoal Then ListaOrdenada.Rows.Add(pk, ListaPessoal(pk))
        Next
        Gui.FillCombo(cmbDocentes, ListaOrdenada, "Nome", "ID")
        cmbDocentes.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Dirty warnings stay off while the controls are filled, so these changes made in code do not
    ''' count as user edits. They are turned back on only at the end.
    ''' </summary>
    Public Sub PopulateForm()
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        FillComboDocentes()
        _dtoDisciplinas = sFaltas.GetComunicacaoFaltasDisciplina_PelaComunicacao(PK_ComunicacaoFalta)

        FillTextBoxes()
        FillDisciplinas()


        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
    ''' <summary>
    ''' Sets the defaults to today, no periods and one day. This puts the form in day mode.
    ''' </summary>
    Private Sub FillTextBoxes()

        'Data da falta
        dtpDataInicioFalta.Value = Date.Now

        chkT1.Checked = False
        chkT2.Checked = False
        chkT3.Checked = False
        chkT4.Checked = False
        chkT5.Checked = False
        chkT6.Checked = False
        chkT7.Checked = False
        txtNumeroDias.Text = "1"

        'Motivo
        txtDescricaoMotivo.Text = ""
    End Sub

    ''' <summary>
    ''' Each row's Tag keeps a reference to its DTO, so the save step can write edited cell values
    ''' back into that same object.
    ''' </summary>
    Private Sub FillDisciplinas()
        DGDisciplinas.Clear()

        For Each dto As DTOComunicacaoFaltaDisciplina In _dtoDisciplinas
            DGDisciplinas.Rows.Add(dto._TurmaDisciplina, dto._TurmaAno, dto._TurmaNome, dto._HoraInicio, dto._HoraFim)
            DGDisciplinas.LastRow.Tag = dto
        Next
    End Sub

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        ' If Ano_Lectivo is N, the range runs from 1 September of N to 31 August of N+1. The &
        ' operator binds more loosely than +, so N+1 is computed before it is joined to the
        ' string.
        Dim dataMaximaPermitidaPessoal As Date = CDateMinha("01-09-" & Ano_Lectivo)
        Dim dataMinimaPermitidaPessoal As Date = CDateMinha("31-08-" & Ano_Lectivo + 1)

        Dim StrAutorizacao As String

        'VALIDAÇÔES
        If dtpDataInicioFalta.Value.Date < Date.Now.Date Then
            MostraMessageBox("Validação de Campos", "A data de início da falta não pode ser inferior ao dia de hoje.")
            Exit Sub
        End If
        ' The helper shows its own message when it fails, so this line only exits.
        If Not VerificaDatasValidasAnoLectivo(Me, dtpDataInicioFalta.Value.Date, dataMaximaPermitidaPessoal, dataMinimaPermitidaPessoal) Then Exit Sub
        If Trim(txtNumeroDias.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Número de dias inválido.")
            Exit Sub
        End If

        ' Counts the checked periods. For example, T2 and T5 checked gives 2. Zero means day mode,
        ' so the number of days is used instead.
        Dim _NumeroDiasTempos As Integer = 0
        ' This fails only when the day count is not positive and no period is checked. A count of
        ' 0 with at least one period checked is accepted as period mode.
        If CInt(txtNumeroDias.Text) <= 0 And _
        (chkT1.Checked = False And chkT2.Checked = False And chkT3.Checked = False And _
        chkT4.Checked = False And chkT5.Checked = False And chkT6.Checked = False And _
        chkT7.Checked = False) Then

            MostraMessageBox("Validação de Campos", "Número de Dias/Tempos inválido.")
            Exit Sub
        Else
            If chkT1.Checked = True Then
                _NumeroDiasTempos += 1
            End If
            If chkT2.Checked = True Then
                _NumeroDiasTempos += 1
            End If
            If chkT3.Checked = True Then
                _NumeroDiasTempos += 1
            End If
            If chkT4.Checked = True Then
                _NumeroDiasTempos += 1
            End If
            If chkT5.Checked = True Then
                _NumeroDiasTempos += 1
            End If
            If chkT6.Checked = True Then
                _NumeroDiasTempos += 1
            End If
            If chkT7.Checked = True Then
                _NumeroDiasTempos += 1
            End If
        End If

        If Trim(txtDescricaoMotivo.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou o Motivo da Falta.")
            Exit Sub
        End If

        Dim PKPessoalDocente As Integer = 0
        ' The receiving docente is required only when the lesson plan was handed over. Otherwise
        ' PKPessoalDocente stays 0.
        If ckbEntregouPlanoAulas.Checked = True Then
            If cmbDocentes.SelectedItem Is Nothing Then
                MostraMessageBox("Validação de Campos", "Não indicou o Docente que recebeu o plano.")
                Exit Sub
            End If
            PKPessoalDocente = CInt(cmbDocentes.SelectedValue)
        End If


        Me.Cursor = Cursors.WaitCursor

        StrAutorizacao = "P"

        ' Authorization code is "P" when UserHelper.ConfigAutorizacaoFaltasExecutivo is on,
        ' otherwise "A".
        If UserHelper.ConfigAutorizacaoFaltasExecutivo = True Then StrAutorizacao = "P" _
        Else StrAutorizacao = "A"


        Dim MyListDatas As New List(Of Date)


        ' Period mode records only the start date. Day mode walks forward from the start and skips
        ' Saturdays and Sundays until it has the requested number of weekdays. For example,
        ' starting on a Friday with 3 days gives Friday, Monday and Tuesday.
        If _NumeroDiasTempos <> 0 Then
            'é Tempo
            MyListDatas.Add(dtpDataInicioFalta.Value.Date)

        Else
            'é Dia

            Dim contArray As Integer = 0
            Dim contdias As Integer = 0
            Do While contArray <> CInt(txtNumeroDias.Text)

                Dim Data As Date = DateAdd(DateInterval.Day, contdias, dtpDataInicioFalta.Value.Date)

                If Data.DayOfWeek = DayOfWeek.Saturday Or Data.DayOfWeek = DayOfWeek.Sunday Then
                    'não faz nada
                Else
                    MyListDatas.Add(Data.Date)
                    contArray += 1
                End If

                contdias += 1

            Loop

        End If


        'VERIFICAR FALTAS VÁLIDAS, QUE NÃO EXISTAM DURANTE OS DIAS ESCOLHIDOS

        For Cont As Integer = 0 To MyListDatas.Count - 1

            ' One clash on any date stops the whole save before anything is written.
            If sFaltas.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(PK_Pessoal, MyListDatas(Cont).Date) = True Then
                Me.Cursor = Cursors.Default
                MostraMessageBox("Validação de Informação", "Já existe um pedido de Marcação para o dia '" & MyListDatas(Cont) & "'.")
                Exit Sub
            End If

        Next

        'DISCIPLINAS

        Dim Disciplinas As New List(Of DTOComunicacaoFaltaDisciplina)
        ' Cell values are copied back into the DTO held in Tag. Loaded rows keep their stored key
        ' and are updated in place, while rows added with btNovoRegisto keep key 0.
        For Each Line As DataGridViewRow In DGDisciplinas.Rows
            Dim DtoDisc As DTOComunicacaoFaltaDisciplina = CType(Line.Tag, DTOComunicacaoFaltaDisciplina)

            DtoDisc._TurmaDisciplina = CType(Line.Cells(dgtDisciplina.Name).Value, String)
            DtoDisc._TurmaAno = CType(Line.Cells(dgtAno.Name).Value, String)
            DtoDisc._TurmaNome = CType(Line.Cells(dgtTurma.Name).Value, String)
            DtoDisc._HoraInicio = CType(Line.Cells(dgtHoraInicio.Name).Value, String)
            DtoDisc._HoraFim = CType(Line.Cells(dgtHoraFim.Name).Value, String)
            Disciplinas.Add(DtoDisc)
        Next

        Dim DtoTempos As New DTOComunicacaoFaltasTempos(0, 0, chkT1.Checked, chkT2.Checked, chkT3.Checked, chkT4.Checked, chkT5.Checked, chkT6.Checked, chkT7.Checked)

        ' The report is saved first, and only then are the deleted disciplines removed.
        sFaltas.GravaComunicacaoFaltas(PK_Pessoal, MyListDatas, _NumeroDiasTempos, DtoTempos, False, txtDescricaoMotivo.Text, 0, False, StrAutorizacao, Disciplinas, ckbEntregouPlanoAulas.Checked, PKPessoalDocente, UserHelper.LogUtilizadorIP)

        'Apaga Disciplinas que foram retiradas
        For Cont_DiscApagadas As Integer = 0 To _DisciplinasApagadas.Count - 1
            sFaltas.ApagaComunicacaoFaltaDisciplinas(_DisciplinasApagadas(Cont_DiscApagadas))
        Next


        Me.Cursor = Cursors.Default

        ' GravouDados is raised after the form is closed and disposed, so handlers see only the
        ' saved data.
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDados()
    End Sub

    Private Sub txtNumeroDias_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroDias.LostFocus
        ' Runs the entered day count through VerificaCamposTextoNormal when the box loses focus.
        txtNumeroDias.Text = VerificaCamposTextoNormal(txtNumeroDias.Text, True)
    End Sub

    ''' <summary>
    ''' Any value other than "0" switches to day mode by clearing every period. The "0" written by
    ''' the checkbox handlers returns early, so the periods already checked stay checked.
    ''' </summary>
    Private Sub txtNumeroDias_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroDias.TextChanged

        If txtNumeroDias.Text = "0" Then
            Exit Sub
        Else
            chkT1.Checked = False
            chkT2.Checked = False
            chkT3.Checked = False
            chkT4.Checked = False
            chkT5.Checked = False
            chkT6.Checked = False
            chkT7.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Checking a period switches to period mode by setting the day count to "0". The same rule
    ''' applies to T2 through T7.
    ''' </summary>
    Private Sub chkT1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkT1.CheckedChanged
        If chkT1.Checked = True Then txtNumeroDias.Text = "0"
    End Sub

    Private Sub chkT2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkT2.CheckedChanged
        If chkT2.Checked = True Then txtNumeroDias.Text = "0"
    End Sub

    Private Sub chkT3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkT3.CheckedChanged
        If chkT3.Checked = True Then txtNumeroDias.Text = "0"
    End Sub

    Private Sub chkT4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkT4.CheckedChanged
        If chkT4.Checked = True Then txtNumeroDias.Text = "0"
    End Sub

    Private Sub chkT5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkT5.CheckedChanged
        If chkT5.Checked = True Then txtNumeroDias.Text = "0"
    End Sub

    Private Sub chkT6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkT6.CheckedChanged
        If chkT6.Checked = True Then txtNumeroDias.Text = "0"
    End Sub

    Private Sub chkT7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkT7.CheckedChanged
        If chkT7.Checked = True Then txtNumeroDias.Text = "0"
    End Sub

    ''' <summary>
    ''' Registers CmdGravar as the control the dirty warning acts on, and hooks every control on the
    ''' form so edits mark it dirty.
    ''' </summary>
    Private Sub JComunicacaoDocente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    ''' <summary>
    ''' A new row gets a DTO with key 0, which marks it as not yet stored. Update asks the grid to
    ''' redraw so the new row appears.
    ''' </summary>
    Private Sub btNovoRegisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovoRegisto.Click
        DGDisciplinas.Rows.Add("", "", "", "", "")
        Dim DtoDisc As New DTOComunicacaoFaltaDisciplina(0, "", "", "", "", "", 0)

        DGDisciplinas.LastRow.Tag = CObj(DtoDisc)


        DirectCast(DGDisciplinas, RegisteredComponent).Update()


    End Sub

    ''' <summary>
    ''' The row is removed only if the user confirms with yes in the dialog, which triggers
    ''' ApagaLinhaDisciplina.
    ''' </summary>
    Private Sub btApagarRegisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarRegisto.Click

        If DGDisciplinas.CurrentRow Is Nothing Then Exit Sub

        Dim frm As New MyYesOrNoMessageBox
        frm.TituloMensagem = "Apagar Registo"
        frm.ConteudoMensagem = "Apagar registo selecionado?"


        AddHandler frm.BotaoSimClicked, AddressOf ApagaLinhaDisciplina
        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Uses the row that is current when yes is clicked. Only rows with a nonzero key are queued
    ''' for deletion from storage, and new rows just leave the grid and the list.
    ''' </summary>
    Private Sub ApagaLinhaDisciplina()


        Dim Dto As DTOComunicacaoFaltaDisciplina = CType(DGDisciplinas.CurrentRow.Tag, DTOComunicacaoFaltaDisciplina)

        If Dto._PKComunicacaoFaltaDisciplina <> 0 Then _DisciplinasApagadas.Add(Dto._PKComunicacaoFaltaDisciplina)

        _dtoDisciplinas.Remove(Dto)

        DGDisciplinas.Rows.Remove(DGDisciplinas.CurrentRow)

    End Sub

    Private Sub DGDisciplinas_CellBeginEdit(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellCancelEventArgs) Handles DGDisciplinas.CellBeginEdit

    End Sub

    ''' <summary>
    ''' The docente combo is shown only while the lesson-plan box is checked, which matches the
    ''' check made on save.
    ''' </summary>
    Private Sub ckbEntregouPlanoAulas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbEntregouPlanoAulas.CheckedChanged
        If ckbEntregouPlanoAulas.Checked = True Then
            cmbDocentes.Visible = True
        Else
            cmbDocentes.Visible = False
        End If
    End Sub
#End Region


End Class
