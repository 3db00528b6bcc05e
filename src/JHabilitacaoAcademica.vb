' Dialog for entering or editing one academic qualification of a staff member, handed back to the
' caller through the HabilitacaoGuardada event. The caller sets Academica (Nothing for a new
' record) and Docente, then calls PopulateForm. PopulateForm fills the qualification and
' teaching-type lists and then the dependent institution and course lists, while Inicio keeps the
' change handlers from reacting to these programmatic selections. After loading, changing the
' teaching type reloads institutions and clears courses, and changing the institution reloads
' courses. Saving validates the fields, builds a new DTO, closes the form and raises the event;
' the attachment bytes live inside the DTO's anexo object.
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_.ComboBoxService
Imports InovarServices.GLOBAL_.UtilService
Imports Gizmox.WebGUI.Common.Resources
Imports System.ComponentModel

Public Class JHabilitacaoAcademica
    Inherits InovarMais.Core.Web.FormBase

#Region "Var's Globais"
    ''' <summary>
    ''' Record being edited. PopulateForm replaces Nothing with a blank DTO whose anexo key is -1,
    ''' and the attachment handlers and CmdGravar read _Academica._Anexo, so PopulateForm must run
    ''' before any of them.
    ''' </summary>
    Dim _Academica As InovarServices.DALDTOs.DTOHabilitacoesPessoal
    Public GravouDados As Boolean = False
    ''' <summary>
    ''' Must be set before PopulateForm: it filters the qualification list and enables the IGEFE
    ''' lock check.
    ''' </summary>
    Public Docente As Boolean     'identifica se a HA é para docentes ou trabalhadores
    ''' <summary>
    ''' True only while PopulateForm loads values, so the SelectedValueChanged handlers ignore the
    ''' selections made in code.
    ''' </summary>
    Private Inicio As Boolean
    ''' <summary>
    ''' Gate flags: PreencheCursos and PreencheUniversidades do nothing unless their flag is True.
    ''' The parent list filler sets the child flag to False before binding, so rebinding a combo
    ''' cannot start an unwanted reload of the list below it. Callers set the flag to True right
    ''' before an intended reload.
    ''' </summary>
    Private PCursos As Boolean = False
    Private PUniversidades As Boolean = False
    ''' <summary>
    ''' Not assigned in this class; it is passed unchanged as the Editado argument of
    ''' HabilitacaoGuardada.
    ''' </summary>
    Public _EditadoAntesGuardado As Boolean = False
    ''' <summary>
    ''' Date of the current IGEFE step. For teachers it locks the whole form when the record's
    ''' efetivação date is on or before it.
    ''' </summary>
    Private _DataEscalaoAtualIGEFE As String = ""

    Dim ServicoComboBox As New InovarServices.GLOBAL_.ComboBoxService
    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Dim ServicoUtil As New InovarServices.GLOBAL_.UtilService
    Dim sImagens As New InovarServices.Pessoal.ImagensService

    ''' <summary>
    ''' Staff key kept from PopulateForm for the attachment delete call.
    ''' </summary>
    Private _FKPessoal As Integer = 0

#End Region

#Region "Propriedades"
    Public Property Academica() As InovarServices.DALDTOs.DTOHabilitacoesPessoal
        Get
            Return _Academica
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOHabilitacoesPessoal)
            _Academica = value
        End Set
    End Property
#End Region

#Region "Eventos"
    Public Event HabilitacaoGuardada(HabilitacaoAcademica As InovarServices.DALDTOs.DTOHabilitacoesPessoal, Editado As Boolean)
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Loads the combos and, for an existing record, restores each cascading selection in order:
    ''' teaching type, then institutions for that type, then courses for that institution. Each
    ''' child list must be filled before its SelectedValue is set.
    ''' </summary>
    Public Sub PopulateForm(FKPEssoal As Integer, DataEscalaoAtualIGEFE As String)

        Inicio = True
        _FKPessoal = FKPEssoal

        _DataEscalaoAtualIGEFE = DataEscalaoAtualIGEFE

        PreencheComboHabilitacao()

        PreencheTipoEnsino()

        If Not _Academica Is Nothing Then


            CmbHabilitacao.SelectedValue = _Academica.FK_Habilitacao
            chkHabilitConcurso.Checked = _Academica._HabilitParaConcurso

            CmbTipoEnsino.SelectedValue = _Academica.FK_TipoEnsino
            ' PreencheTipoEnsino left PUniversidades False, so it is raised here to let the
            ' institution list actually load.
            PUniversidades = True
            PreencheUniversidades(_Academica.FK_TipoEnsino)
            CmbInstituicao.SelectedValue = _Academica.FK_Instituicao
            ' Institutions flagged as "other" by the service keep their real name in free text, so
            ' the text box is shown with the stored name.
            If ServicoUtil.VerificaUniversidadeOutra(_Academica.FK_Instituicao) = True Then
                txtInstituicaoOutra.Text = _Academica.Instituicao
                txtInstituicaoOutra.Visible = True
            End If

            ' PreencheUniversidades set PCursos to False, so it must be raised again before the
            ' courses can load.
            PCursos = True
            PreencheCursos(_Academica.FK_Instituicao)
            CmbCurso.SelectedValue = _Academica.FK_Curso
            ' 9999 is the "Outro" row that PreencheCursos appends to every course list; its real
            ' name is kept in txtCursoOutro.
            If _Academica.FK_Curso = 9999 Then
                txtCursoOutro.Text = _Academica.Curso
                txtCursoOutro.Visible = True
            End If
            TxtClassificacao.Text = _Academica.Classificacao
            txtDataConclusao.Text = _Academica.DataConclusao
            mskDataEfetivacao.Text = _Academica._DataEfetivacao
            ' The habilitação handler is muted by Inicio, so the dependent visibility is applied
            ' explicitly here.
            MostraEscondeDataEfetivacao()

            chkRequisitoProgressao.Checked = _Academica._RequisitoProgressao
            MostraEscondeProgressao()
            txtAtoDR.Text = _Academica._AtoPublicacaoDR

            ' A negative anexo key means the bytes are not loaded yet. They are fetched only for a
            ' record already stored (key above 0), so a new record never triggers the lookup.
            If _Academica._Anexo._PKAnexo < 0 AndAlso _Academica.PK_PessoalHabilitacao > 0 Then
                sImagens.GetAnexoPessoalHabilitacao(_Academica.PK_PessoalHabilitacao, _Academica._Anexo)
            End If
            txtAnexo.Text = _Academica._Anexo._NomeFicheiro

            If Docente Then
                If _DataEscalaoAtualIGEFE <> "" Then 'É trabalhador ativo e integrado na IGEFE
                    If _Academica._DataEfetivacao <> "" Then
                        ' The comparison uses <=, so an efetivação on the same day as the IGEFE
                        ' step date also locks the form. If either string is empty, the lock check
                        ' is skipped.
                        If InovarServices.GLOBAL_.UtilService.CDateMinha(_Academica._DataEfetivacao).Date <= InovarServices.GLOBAL_.UtilService.CDateMinha(_DataEscalaoAtualIGEFE).Date Then
                            Me.Enabled = False
                        End If
                    End If

                End If
            End If
            Inicio = False
        Else
            ' Blank record with anexo key -1, so the attachment logic treats it as having no
            ' stored file.
            _Academica = New InovarServices.DALDTOs.DTOHabilitacoesPessoal(0, 0, 0, 0, 0, "", "", "", "", "", "", False, New InovarServices.DALDTOs.DTOHabilitacoesPessoal.DTOPessoalHabilitacaoAnexo(-1, "", Nothing), False, "", False, "")

            CmbHabilitacao.SelectedValue = 0

            CmbTipoEnsino.SelectedValue = 0
            PUniversidades = True
            PreencheUniversidades(0)
            CmbInstituicao.SelectedValue = 0
            If ServicoUtil.VerificaUniversidadeOutra(0) = True Then
                txtInstituicaoOutra.Text = ""
                txtInstituicaoOutra.Visible = True
            End If

            PCursos = True
            PreencheCursos(0)
            CmbCurso.SelectedValue = 0
            TxtClassificacao.Text = ""
            txtDataConclusao.Text = ""

            Inicio = False
        End If

        ' On the municipal portal the form is shown read-only: inputs are disabled and buttons
        ' hidden.
        If UserHelper.PortalMunicipio Then
            RecurseDisable(Me, False)
        End If

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first. Text boxes, combos, check boxes and grids get Enabled =
    ''' state, while buttons get Visible = state, so passing False hides buttons instead of greying
    ''' them out. Other control types are left unchanged.
    ''' </summary>
    Private Sub RecurseDisable(container As Gizmox.WebGUI.Forms.Control, state As Boolean)

        For Each ctrl As Gizmox.WebGUI.Forms.Control In container.Controls

            If ctrl.HasChildren Then
                RecurseDisable(ctrl, state)
            End If

            If TypeOf ctrl Is Gizmox.WebGUI.Forms.TextBox Then
                ctrl.Enabled = state
            End If
            If TypeOf ctrl Is Gizmox.WebGUI.Forms.ComboBox Then
                ctrl.Enabled = state
            End If
            If TypeOf ctrl Is Gizmox.WebGUI.Forms.Button Then
                ctrl.Visible = state
            End If
            If TypeOf ctrl Is Gizmox.WebGUI.Forms.CheckBox Then
                ctrl.Enabled = state
            End If
            If TypeOf ctrl Is Gizmox.WebGUI.Forms.DataGridView Then
                ctrl.Enabled = state
            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds an ID/Descricao table from the service list for the current Docente value and binds
    ''' it to the combo with nothing selected.
    ''' </summary>
    Private Sub PreencheComboHabilitacao()

        Dim TableHabilitacao As New DataTable
        TableHabilitacao.Columns.Add("ID", GetType(Integer))
        TableHabilitacao.Columns.Add("Descricao", GetType(String))
        TableHabilitacao.AcceptChanges()

        For Each opcao In ServicoComboBox.DaListaFormacaoAcademica(Me.Docente)
            ' Entries with CodFormacao 12 are never offered.
            If opcao.CodFormacao <> 12 Then
                TableHabilitacao.Rows.Add(opcao.PK_FormacaoAcademica, opcao.FormacaoAcademica)
                TableHabilitacao.AcceptChanges()
            End If
        Next

        CmbHabilitacao.DataSource = TableHabilitacao.DefaultView

        CmbHabilitacao.DisplayMember = "Descricao"
        CmbHabilitacao.ValueMember = "ID"

        CmbHabilitacao.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Fills the teaching-type combo with no item selected.
    ''' </summary>
    Private Sub PreencheTipoEnsino()

        Dim TableTipoEnsino As New DataTable
        TableTipoEnsino.Columns.Add("ID", GetType(Integer))
        TableTipoEnsino.Columns.Add("Descricao", GetType(String))
        TableTipoEnsino.AcceptChanges()

        For Each opcao In ServicoComboBox.DaListaTipologiaUniversidades
            TableTipoEnsino.Rows.Add(opcao.PK_TipologiaUniversidade, opcao.Descricao)
            TableTipoEnsino.AcceptChanges()

        Next

        ' Lowered before binding so any SelectedValueChanged raised by the binding cannot reload
        ' institutions.
        PUniversidades = False
        CmbTipoEnsino.DataSource = TableTipoEnsino.DefaultView

        CmbTipoEnsino.DisplayMember = "Descricao"
        CmbTipoEnsino.ValueMember = "ID"

        CmbTipoEnsino.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Reloads institutions for a teaching type, but only when PUniversidades is True. The list is
    ''' left unselected, so the caller must set SelectedValue afterwards.
    ''' </summary>
    Private Sub PreencheUniversidades(ByVal IDTipoEnsino As Integer)

        If PUniversidades = True Then
            Dim TableUniversidades As New DataTable
            TableUniversidades.Columns.Add("ID", GetType(Integer))
            TableUniversidades.Columns.Add("Descricao", GetType(String))
            TableUniversidades.AcceptChanges()

            For Each opcao In ServicoComboBox.DaListaUniversidades(IDTipoEnsino)
                TableUniversidades.Rows.Add(opcao.PK_Universidade, opcao.Universidade)
                TableUniversidades.AcceptChanges()
            Next

            ' Lowered before binding so the institution handler skips the course reload while the
            ' list is being replaced.
            PCursos = False
            CmbInstituicao.DataSource = TableUniversidades.DefaultView

            CmbInstituicao.DisplayMember = "Descricao"
            CmbInstituicao.ValueMember = "ID"

            CmbInstituicao.SelectedItem = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Reloads courses for an institution when PCursos is True, and hides the free-text course box
    ''' because the selection is cleared.
    ''' </summary>
    Private Sub PreencheCursos(ByVal IDUniversidade As Integer)
        If PCursos = True Then
            Dim TableCursos As New DataTable
            TableCursos.Columns.Add("ID", GetType(Integer))
            TableCursos.Columns.Add("Descricao", GetType(String))
            TableCursos.AcceptChanges()

            For Each opcao In ServicoComboBox.DaListaCursosUniversidade(IDUniversidade)
                TableCursos.Rows.Add(opcao.PK_CursoSuperior, opcao.Curso)
                TableCursos.AcceptChanges()
            Next

            ' The "Outro" row is always appended, so the course list always has at least one row,
            ' even when the service returns no courses.
            TableCursos.Rows.Add(9999, "Outro")

            CmbCurso.DataSource = TableCursos.DefaultView

            CmbCurso.DisplayMember = "Descricao"
            CmbCurso.ValueMember = "ID"

            CmbCurso.SelectedItem = Nothing
            txtCursoOutro.Visible = False
        End If

    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' A new teaching type invalidates the institution and the course, so both free-text boxes are
    ''' cleared and the course combo is emptied.
    ''' </summary>
    Private Sub cmbTipoEnsino_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipoEnsino.SelectedValueChanged
        If Not Inicio Then
            If CmbTipoEnsino.SelectedItem IsNot Nothing Then
                txtInstituicaoOutra.Visible = False
                txtInstituicaoOutra.Text = ""

                txtCursoOutro.Visible = False
                txtCursoOutro.Text = ""

                CmbCurso.DataSource = Nothing
                CmbCurso.Items.Clear()

                ' Order matters: PCursos stays False while institutions rebind, so the institution
                ' handler does not load courses, and is raised afterwards so the user's next
                ' institution pick does load them.
                PCursos = False
                PUniversidades = True
                PreencheUniversidades(CInt(CmbTipoEnsino.SelectedValue))
                PCursos = True
            End If
        End If
    End Sub

    Private Sub cmbInstituicao_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbInstituicao.SelectedValueChanged
        If Not Inicio Then
            If CmbInstituicao.SelectedValue IsNot Nothing Then
                ' Skipped while PCursos is False, which is the state during an institution rebind.
                If PCursos Then
                    txtCursoOutro.Text = ""
                    txtCursoOutro.Visible = False

                    PreencheCursos(CInt(CmbInstituicao.SelectedValue))
                    ' A count of 1 means only the "Outro" row exists. For example, an institution
                    ' with no listed courses gets 9999 selected automatically, and the course
                    ' handler then shows txtCursoOutro.
                    If CmbCurso.Items.Count = 1 Then
                        CmbCurso.SelectedValue = 9999
                    Else
                        CmbCurso.SelectedItem = Nothing
                    End If
                    If ServicoUtil.VerificaUniversidadeOutra(CInt(CmbInstituicao.SelectedValue)) = True Then
                        txtInstituicaoOutra.Visible = True
                    Else
                        txtInstituicaoOutra.Visible = False
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the free-text course box only when "Outro" (9999) is selected.
    ''' </summary>
    Private Sub cmbCurso_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCurso.SelectedValueChanged
        If Not Inicio Then
            If CmbCurso.SelectedValue IsNot Nothing Then
                If CmbCurso.SelectedItem IsNot Nothing Then
                    ' If SelectedValue cannot be converted to Integer, the conversion throws and
                    ' the box is simply hidden.
                    Try
                        If CInt(CmbCurso.SelectedValue) = 9999 Then
                            txtCursoOutro.Visible = True
                        Else
                            txtCursoOutro.Visible = False
                        End If

                    Catch ex As Exception
                        txtCursoOutro.Visible = False
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects every validation failure into one message before showing it, so focus ends on the
    ''' last failing field. If all checks pass, it builds a fresh DTO from the controls, closes the
    ''' form and hands the DTO to listeners.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        Dim Universidade As String = ""
        Dim Curso As String = ""
        Dim HaErro As Boolean = False

        Dim Msg As New MyOKMessageBox

        Msg.TituloMensagem = "Validação de Campos"

        Dim bExitFlag As Boolean = False

        If CmbHabilitacao.SelectedItem Is Nothing Then
            Msg.ConteudoMensagem &= "Não indicou a Habilitação." & vbNewLine
            CmbHabilitacao.Focus()
            HaErro = True
        End If

        If CmbTipoEnsino.SelectedItem Is Nothing Then
            Msg.ConteudoMensagem &= "Não indicou o Tipo de Ensino." & vbNewLine
            CmbTipoEnsino.Focus()
            HaErro = True
        End If

        If CmbInstituicao.SelectedItem Is Nothing Then
            Msg.ConteudoMensagem &= "Não indicou a Instituição." & vbNewLine
            CmbInstituicao.Focus()
            HaErro = True
        Else
            If ServicoUtil.VerificaUniversidadeOutra(CInt(CmbInstituicao.SelectedValue)) And CStr(Trim(txtInstituicaoOutra.Text)) = "" Then
                Msg.ConteudoMensagem &= "Não indicou o Nome da Instituição." & vbNewLine
                txtInstituicaoOutra.Focus()
                HaErro = True
            End If
        End If

        If CmbCurso.SelectedItem Is Nothing Then
            Msg.ConteudoMensagem &= "Não indicou o Curso." & vbNewLine
            CmbCurso.Focus()
            HaErro = True
        Else
            If CInt(CmbCurso.SelectedValue) = 9999 And CStr(Trim(txtCursoOutro.Text)) = "" Then
                Msg.ConteudoMensagem &= "Não indicou o Nome do Curso." & vbNewLine
                txtCursoOutro.Focus()
                HaErro = True
            End If
        End If

        If CStr(Trim(TxtClassificacao.Text)) = "" Then
            Msg.ConteudoMensagem &= "Não indicou a Classificação." & vbNewLine
            TxtClassificacao.Focus()
            HaErro = True
        End If

        ' The two literal patterns are what an empty date mask leaves in the text, so they count
        ' as no date.
        If CStr(Trim(txtDataConclusao.Text)) = "" Or txtDataConclusao.Text = "  -  -    " Or txtDataConclusao.Text = "  -  -" Then
            Msg.ConteudoMensagem &= "Não indicou a Data de Conclusão." & vbNewLine
            txtDataConclusao.Focus()
            HaErro = True
            bExitFlag = True
        Else
            ' On an invalid date the method returns at once, before the messages collected so far
            ' are shown.
            If ValidaDatasCaixas("Data de Conclusão do Curso", txtDataConclusao, True) = False Then
                txtDataConclusao.Focus()
                bExitFlag = True
                Exit Sub
            Else
                ' Uses >=, so a conclusion date of today is rejected; only past dates pass.
                If CDateMinha(txtDataConclusao.Text).Date >= Now.Date Then
                    Msg.ConteudoMensagem &= "A Data de Conclusão tem que ser inferior ao dia de hoje." & vbNewLine
                    txtDataConclusao.Focus()
                    HaErro = True
                End If
            End If
        End If


        Dim DataConclusao As String = txtDataConclusao.Text
        Dim DataEfetivacao As String = mskDataEfetivacao.Text

        ' The efetivação check runs only when the field is visible (habilitação 4 or 5) and parses
        ' as a date. bExitFlag stops it from comparing against a missing conclusion date.
        If mskDataEfetivacao.Visible AndAlso DataEfetivacao <> "" AndAlso IsDate(DataEfetivacao) Then
            If Not bExitFlag Then
                If CDateMinha(DataEfetivacao).Date < CDateMinha(DataConclusao).Date Then
                    Msg.ConteudoMensagem &= "A Data de Efetivação tem que ser superior ou igual à Data de Conclusão." & vbNewLine
                    mskDataEfetivacao.Focus()
                    HaErro = True
                End If
            End If
        End If

        If HaErro Then
            Msg.ShowDialog()
            Exit Sub
        End If

        ' For an "other" institution, the typed name is stored instead of the combo text; the
        ' course is handled the same way below for 9999.
        If ServicoUtil.VerificaUniversidadeOutra(CInt(CmbInstituicao.SelectedValue)) Then
            Universidade = txtInstituicaoOutra.Text
        Else
            Universidade = CmbInstituicao.GetItemText(CmbInstituicao.SelectedItem)
        End If

        If CInt(CmbCurso.SelectedValue) = 9999 Then
            Curso = txtCursoOutro.Text
        Else
            Curso = CmbCurso.GetItemText(CmbCurso.SelectedItem)
        End If

        Dim Habil As Integer = CInt(CmbHabilitacao.SelectedValue)
        Dim NomeHabil As String = CmbHabilitacao.GetItemText(CmbHabilitacao.SelectedItem)
        Dim IDTipoEnsino As Integer = CInt(CmbTipoEnsino.SelectedValue)
        Dim NomeTipoEnsino As String = CmbTipoEnsino.GetItemText(CmbTipoEnsino.SelectedItem)
        Dim IDIns As Integer = CInt(CmbInstituicao.SelectedValue)
        Dim NomeIns As String = Universidade
        Dim IDCurso As Integer = CInt(CmbCurso.SelectedValue)
        Dim NomeCurso As String = Curso
        Dim Classif As String = TxtClassificacao.Text
        Dim DConcl As String = txtDataConclusao.Text

        Dim ID As Integer = 0
        Dim _OrigemRegistoIGEFE As Boolean = False
        ' Keeps the existing key (0 for a new record) and the IGEFE-origin flag, which have no
        ' controls on the form.
        If Not _Academica Is Nothing Then
            ID = _Academica.PK_PessoalHabilitacao
            _OrigemRegistoIGEFE = _Academica._OrigemRegistoIGEFE
        End If

        ' The attachment is taken from _Academica, not from the controls, so any file picked or
        ' deleted in this dialog travels with the result.
        Dim PessoalHAbilit As New InovarServices.DALDTOs.DTOHabilitacoesPessoal(ID, Habil, IDTipoEnsino, _
                                                                                IDIns, IDCurso, NomeHabil, _
                                                                                NomeTipoEnsino, NomeIns, NomeCurso, _
                                                                                Classif, DConcl, chkRequisitoProgressao.Checked,
                                                                                _Academica._Anexo, chkHabilitConcurso.Checked, DataEfetivacao, _OrigemRegistoIGEFE, txtAtoDR.Text)

        ' All values are captured before closing, so the event carries the DTO even though the
        ' form is already closed and disposed when it is raised.
        Me.Close()
        Me.Dispose()

        RaiseEvent HabilitacaoGuardada(PessoalHAbilit, _EditadoAntesGuardado)

    End Sub

    ''' <summary>
    ''' Double-clicking the attachment box opens the file picker; the upload is handled in FileOk.
    ''' </summary>
    Private Sub txtAnexo_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtAnexo.DoubleClick
        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rejects files over 2 MB, missing names and empty files, then reads the chosen file into the
    ''' DTO's anexo. Nothing is written to storage here.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try

            Dim vOpenFileDialog = CType(sender, Gizmox.WebGUI.Forms.OpenFileDialog)

            Dim Filename As String = vOpenFileDialog.FileName
            ' The displayed name comes from the posted file's original name, while Filename is the
            ' path the bytes are read from.
            Dim FileJustName As String = System.IO.Path.GetFileName(CType(vOpenFileDialog.Files.Item(0), HttpPostedFileHandle).PostedFileName)

            If CheckFicheiroUltrapassaTamanhoMaximo(2, vOpenFileDialog.Files.Item(0).ContentLength) = True Then
                MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                Exit Sub
            End If

            If Filename = "" OrElse FileJustName = "" Then
                Warning("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If

            If (New System.IO.FileInfo(Filename).Length = 0) Then
                Warning("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If

            SaveFileToDTO(0, Filename, FileJustName, FileJustName)

            txtAnexo.Text = FileJustName


        Catch ex As Exception
            Warning("Erro ao guardar o documento.")
        End Try
    End Sub

    ''' <summary>
    ''' Shared message helper; the default title is used by every call in this class.
    ''' </summary>
    Private Sub Warning(ByVal msg As String, Optional ByVal title As String = "Anexo Avaliação Desempenho")

        MostraMessageBox(title, msg)

    End Sub


    ''' <summary>
    ''' Runs only after the user confirms in btApagarAnexo_Click. The stored attachment is deleted
    ''' through the service right away, not at save time, and the in-memory anexo is then reset to
    ''' the same empty state a new record starts with.
    ''' </summary>
    Private Sub ApagaDocumento()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        sImagens.DeleteAnexoPessoalHabilitacao(_Academica._Anexo._PKAnexo, _FKPessoal, UserHelper.LogUtilizadorIP)

        _Academica._Anexo._PKAnexo = -1 'flag para apagar da BD
        _Academica._Anexo._NomeFicheiro = ""
        _Academica._Anexo._Anexo = Nothing
        txtAnexo.Text = ""

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the whole file into the DTO's anexo and records its display name.
    ''' </summary>
    Private Sub SaveFileToDTO(ByVal IDDocumento As Integer, ByVal strFilePath As String, ByVal NomeF As String, ByVal Descricao As String)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim fs As System.IO.FileStream
        Dim fileinfo As System.IO.FileInfo
        Dim data As Byte()

        Try

            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            fileinfo = New System.IO.FileInfo(strFilePath)
            ReDim data(fileinfo.Length)
            data = New System.IO.BinaryReader(fs).ReadBytes(fileinfo.Length)
            fs.Close()

            ' A key of -1 becomes 0, marking a new attachment that has content. A positive key is
            ' kept, so the existing attachment id now carries the new bytes.
            If _Academica._Anexo._PKAnexo < 0 Then
                _Academica._Anexo._PKAnexo = 0
            End If


            _Academica._Anexo._Anexo = data
            _Academica._Anexo._NomeFicheiro = NomeF

        Catch ex As Exception
            Warning("Erro ao guardar o documento.")
        Finally
            ' Closes the stream even when reading failed, and restores the cursor in every case.
            If fs IsNot Nothing Then fs.Close()
            fs = Nothing
            fileinfo = Nothing
            data = Nothing
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation only when an attachment name is shown. A new dialog and handler are
    ''' created on each click, so ApagaDocumento runs once per confirmation.
    ''' </summary>
    Private Sub btApagarAnexo_Click(sender As System.Object, e As System.EventArgs) Handles btApagarAnexo.Click
        If Trim(txtAnexo.Text) <> "" Then
            Dim msg As New MyYesOrNoMessageBox
            msg.TituloMensagem = "Anexo"
            msg.ConteudoMensagem = "Apagar o Anexo?"

            AddHandler msg.BotaoSimClicked, AddressOf ApagaDocumento

            msg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Downloads the in-memory bytes under the name shown in txtAnexo. If the bytes were never
    ''' loaded or have been deleted, a warning is shown instead.
    ''' </summary>
    Private Sub btVerAnexo_Click(sender As System.Object, e As System.EventArgs) Handles btVerAnexo.Click
        If Not _Academica._Anexo Is Nothing AndAlso Not _Academica._Anexo._Anexo Is Nothing Then

            Me.SendFile(_Academica._Anexo._Anexo, txtAnexo.Text, InovarMais.Core.Shared.DownloadContentType.Attachment)

        Else
            MyMsg.W("Não existe anexo")
        End If
    End Sub

    ''' <summary>
    ''' Once loading is done, a new habilitação updates which of the dependent fields are shown.
    ''' </summary>
    Private Sub CmbHabilitacao_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbHabilitacao.SelectedValueChanged
        If Not Inicio Then
            If Not CmbHabilitacao.SelectedValue Is Nothing AndAlso Not CmbHabilitacao.SelectedItem Is Nothing Then
                MostraEscondeDataEfetivacao()
                MostraEscondeProgressao()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The progression checkbox is shown only for habilitação IDs 4, 5, 14, 15 and 16. CmdGravar
    ''' still saves its checked state when it is hidden.
    ''' </summary>
    Private Sub MostraEscondeProgressao()
        If Not CmbHabilitacao.SelectedValue Is Nothing AndAlso Not CmbHabilitacao.SelectedItem Is Nothing Then
            Select Case CInt(CmbHabilitacao.SelectedValue)
                Case 4, 5, 14, 15, 16
                    chkRequisitoProgressao.Visible = True
                Case Else
                    chkRequisitoProgressao.Visible = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The efetivação date is shown only for IDs 4 and 5. CmdGravar validates it only when visible
    ''' but always saves whatever text the mask holds.
    ''' </summary>
    Private Sub MostraEscondeDataEfetivacao()
        If Not CmbHabilitacao.SelectedValue Is Nothing AndAlso Not CmbHabilitacao.SelectedItem Is Nothing Then
            Dim Show As Boolean = False

            Select Case CInt(CmbHabilitacao.SelectedValue)
                Case 4, 5
                    Show = True
                Case Else
                    Show = False
            End Select
            lblDataEfetivacao.Visible = Show
            mskDataEfetivacao.Visible = Show
        End If
    End Sub

#End Region

End Class
