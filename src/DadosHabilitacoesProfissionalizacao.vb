Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''' The qualifications of the staff record (Profissional tab): academic qualifications (JHabilitacaoAcademica) and
''' professional traineeships (JHabilitacaoProfissional). The lists are kept here and saved with the record.
''' </summary>
Public Class DadosHabilitacoesProfissionalizacao
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Raised after every add, edit or removal so the host form can show that the record has
    ''' unsaved changes. It is not raised by PopulateForm.
    ''' </summary>
    Public Event ColocaBotaoGravarVermelho()

    ''' <summary>
    ''' The controls are created and placed in code by the constructor, not by a designer.
    ''' WithEvents lets the Handles clauses below bind their clicks and double-clicks.
    ''' </summary>
    Friend WithEvents DGHabilitacoesAcademicas As New DataGridView
    Friend WithEvents DGHabilitacoesProfissionais As New DataGridView
    Friend WithEvents CmdAdicionarHabilitacaoAcademica As New Button With {.Text = "+"}
    Friend WithEvents CmdRemoverHabilitacaoAcademica As New Button With {.Text = "-"}
    Friend WithEvents CmdAdicionarHabilitacaoProfissional As New Button With {.Text = "+"}
    Friend WithEvents CmdRemoverHabilitacaoProfissional As New Button With {.Text = "-"}

    ''' <summary>
    ''' Used only by PopulateForm to read the two lists. Saving happens elsewhere, through the
    ''' HabilitacoesAcademicas and HabilitacoesProfissionais properties.
    ''' </summary>
    Private ReadOnly ServicoPessoal As New PessoalService
    Private _IDFuncionario As Integer
    Private _Docente As Boolean
    ''' <summary>
    ''' Not used here. It is only passed on to the academic dialog's PopulateForm.
    ''' </summary>
    Private _IGEFEDataInicioEscalao As String = ""
    ''' <summary>
    ''' Set only by BloqueiaHandlers and never cleared. It is checked first in AbreAcademica,
    ''' AbreProfissional and both remove handlers.
    ''' </summary>
    Private _Bloqueado As Boolean
    ''' <summary>
    ''' These lists are the working copy. The grids are rebuilt from them after each change, and
    ''' each grid row's Tag holds the same DTO object, which is how edits and removals find their
    ''' entry.
    ''' </summary>
    Private _Academicas As New List(Of DTOHabilitacoesPessoal)
    Private _Estagios As New List(Of DTOEstagiosPessoal)

    Public Sub New()
        DGHabilitacoesAcademicas.Columns.Add("Habilitacao", "Habilitação académica")
        DGHabilitacoesAcademicas.Columns.Add("Curso", "Curso")
        DGHabilitacoesAcademicas.Columns.Add("DataConclusao", "Conclusão")
        DGHabilitacoesProfissionais.Columns.Add("Estagio", "Profissionalização / Estágio")
        DGHabilitacoesProfissionais.Columns.Add("Conclusao", "Conclusão")
        ' With AllowUserToAddRows off there is no blank new-row line. That line's Tag would be
        ' Nothing, and a double-click on it would open the dialog in add mode.
        For Each dg In {DGHabilitacoesAcademicas, DGHabilitacoesProfissionais}
            dg.ReadOnly = True
            dg.AllowUserToAddRows = False
            dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dg.Size = New System.Drawing.Size(560, 60)
        Next
        DGHabilitacoesAcademicas.Location = New System.Drawing.Point(3, 3)
        DGHabilitacoesProfissionais.Location = New System.Drawing.Point(3, 68)
        CmdAdicionarHabilitacaoAcademica.Location = New System.Drawing.Point(570, 3)
        CmdRemoverHabilitacaoAcademica.Location = New System.Drawing.Point(570, 32)
        CmdAdicionarHabilitacaoProfissional.Location = New System.Drawing.Point(570, 68)
        CmdRemoverHabilitacaoProfissional.Location = New System.Drawing.Point(570, 97)
        For Each b In {CmdAdicionarHabilitacaoAcademica, CmdRemoverHabilitacaoAcademica, CmdAdicionarHabilitacaoProfissional, CmdRemoverHabilitacaoProfissional}
            b.Size = New System.Drawing.Size(26, 26)
        Next
        Controls.AddRange(New System.Windows.Forms.Control() {DGHabilitacoesAcademicas, DGHabilitacoesProfissionais, CmdAdicionarHabilitacaoAcademica,
                                         CmdRemoverHabilitacaoAcademica, CmdAdicionarHabilitacaoProfissional, CmdRemoverHabilitacaoProfissional})
    End Sub

    ''' <summary>Loads the staff member's qualifications; traineeships are shown to teachers only.</summary>
    Public Sub PopulateForm(IDFuncionario As Integer, Docente As Boolean, IGEFEDataInicioEscalao As String)
        _IDFuncionario = IDFuncionario
        _Docente = Docente
        _IGEFEDataInicioEscalao = IGEFEDataInicioEscalao
        ' An ID of 0 skips the service and starts with empty lists. Any other ID reads the stored
        ' qualifications and traineeships for that staff member.
        _Academicas = If(IDFuncionario = 0, New List(Of DTOHabilitacoesPessoal), ServicoPessoal.DaListaHabilitacoesPessoal(IDFuncionario))
        _Estagios = If(IDFuncionario = 0, New List(Of DTOEstagiosPessoal), ServicoPessoal.DaListaEstagiosPessoal(IDFuncionario))
        ' Only the grid and its buttons are hidden for non-teachers. _Estagios is still loaded and
        ' still returned by HabilitacoesProfissionais, so existing traineeships are kept.
        DGHabilitacoesProfissionais.Visible = Docente
        CmdAdicionarHabilitacaoProfissional.Visible = Docente
        CmdRemoverHabilitacaoProfissional.Visible = Docente
        PreencheGrelhas()
    End Sub

    ''' <summary>The academic qualifications as they stand, for PessoalService.GravaPessoal.</summary>
    Public ReadOnly Property HabilitacoesAcademicas As List(Of DTOHabilitacoesPessoal)
        Get
            ' Returns the live list, not a copy. Removals and edits made in this control after the
            ' caller takes it are seen by the caller.
            Return _Academicas
        End Get
    End Property

    ''' <summary>The traineeships as they stand, for PessoalService.GravaPessoal.</summary>
    Public ReadOnly Property HabilitacoesProfissionais As List(Of DTOEstagiosPessoal)
        Get
            Return _Estagios
        End Get
    End Property

    ''' <summary>Without create or edit rights: no dialog opens and nothing is removed.</summary>
    Public Sub BloqueiaHandlers()
        ' There is no matching unlock, so a blocked control stays blocked for its lifetime. Grids
        ' still display data.
        _Bloqueado = True
    End Sub

    Private Sub PreencheGrelhas()
        ' Each refresh clears and re-adds every row. Rows.Add returns the new row's index, which
        ' is used at once to set that row's Tag to the DTO.
        DGHabilitacoesAcademicas.Rows.Clear()
        For Each h In _Academicas
            DGHabilitacoesAcademicas.Rows(DGHabilitacoesAcademicas.Rows.Add(h.Habilitacao, h.Curso, h.DataConclusao)).Tag = h
        Next
        DGHabilitacoesProfissionais.Rows.Clear()
        For Each e In _Estagios
            DGHabilitacoesProfissionais.Rows(DGHabilitacoesProfissionais.Rows.Add(e.Designacao, e.Conclusao)).Tag = e
        Next
    End Sub

    Private Sub AbreAcademica(h As DTOHabilitacoesPessoal)
        If _Bloqueado Then Exit Sub
        ' Nothing means a new entry. _EditadoAntesGuardado is True exactly when an existing DTO is
        ' being edited.
        Dim j As New JHabilitacaoAcademica With {.Academica = h, .Docente = _Docente, ._EditadoAntesGuardado = h IsNot Nothing}
        AddHandler j.HabilitacaoGuardada, Sub(nova As DTOHabilitacoesPessoal, editado As Boolean)
                                              ' For an edit, IndexOf locates the opened entry and
                                              ' it is overwritten in place, so its position in the
                                              ' grid is kept. For a new entry, nova is appended at
                                              ' the end. The editado flag is not read here.
                                              If h IsNot Nothing Then _Academicas(_Academicas.IndexOf(h)) = nova Else _Academicas.Add(nova)
                                              PreencheGrelhas()
                                              RaiseEvent ColocaBotaoGravarVermelho()
                                          End Sub
        ' The academic dialog receives the staff ID and the level start date. The traineeship
        ' dialog's PopulateForm takes no arguments.
        j.PopulateForm(_IDFuncionario, _IGEFEDataInicioEscalao)
        j.ShowDialog()
    End Sub

    Private Sub AbreProfissional(e As DTOEstagiosPessoal)
        If _Bloqueado Then Exit Sub
        ' Unlike the academic dialog, no Docente flag is passed. This dialog is only reachable
        ' when the traineeship controls are visible.
        Dim j As New JHabilitacaoProfissional With {.Estagio = e, ._EditadoAntesGuardado = e IsNot Nothing}
        AddHandler j.HabilitacaoProfissionalGuardada, Sub(novo As DTOEstagiosPessoal, editado As Boolean)
                                                          If e IsNot Nothing Then _Estagios(_Estagios.IndexOf(e)) = novo Else _Estagios.Add(novo)
                                                          PreencheGrelhas()
                                                          RaiseEvent ColocaBotaoGravarVermelho()
                                                      End Sub
        j.PopulateForm()
        j.ShowDialog()
    End Sub

    Private Sub CmdAdicionarHabilitacaoAcademica_Click(sender As Object, e As EventArgs) Handles CmdAdicionarHabilitacaoAcademica.Click
        AbreAcademica(Nothing)
    End Sub

    Private Sub CmdAdicionarHabilitacaoProfissional_Click(sender As Object, e As EventArgs) Handles CmdAdicionarHabilitacaoProfissional.Click
        AbreProfissional(Nothing)
    End Sub

    Private Sub DGHabilitacoesAcademicas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGHabilitacoesAcademicas.CellDoubleClick
        ' RowIndex is -1 for a click on the column header, which must not open a dialog.
        If e.RowIndex >= 0 Then AbreAcademica(CType(DGHabilitacoesAcademicas.Rows(e.RowIndex).Tag, DTOHabilitacoesPessoal))
    End Sub

    Private Sub DGHabilitacoesProfissionais_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGHabilitacoesProfissionais.CellDoubleClick
        If e.RowIndex >= 0 Then AbreProfissional(CType(DGHabilitacoesProfissionais.Rows(e.RowIndex).Tag, DTOEstagiosPessoal))
    End Sub

    ''' <summary>Removes the chosen row from the list; the record's next save deletes it.</summary>
    Private Sub CmdRemoverHabilitacaoAcademica_Click(sender As Object, e As EventArgs) Handles CmdRemoverHabilitacaoAcademica.Click
        If _Bloqueado OrElse DGHabilitacoesAcademicas.CurrentRow Is Nothing Then Exit Sub
        ' Removes the DTO held in the current row's Tag from the list. The grid is then rebuilt
        ' from the list rather than having the row deleted directly.
        _Academicas.Remove(CType(DGHabilitacoesAcademicas.CurrentRow.Tag, DTOHabilitacoesPessoal))
        PreencheGrelhas()
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

    Private Sub CmdRemoverHabilitacaoProfissional_Click(sender As Object, e As EventArgs) Handles CmdRemoverHabilitacaoProfissional.Click
        ' Same steps as the academic removal, applied to _Estagios and its grid. Blocked mode or
        ' no current row leaves everything unchanged.
        If _Bloqueado OrElse DGHabilitacoesProfissionais.CurrentRow Is Nothing Then Exit Sub
        _Estagios.Remove(CType(DGHabilitacoesProfissionais.CurrentRow.Tag, DTOEstagiosPessoal))
        PreencheGrelhas()
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

End Class
