' Fills the configuration screen from school-level settings and stores a new report logo.
' PopulateForm is the entry point. It raises Inicio and disables dirty warnings, then builds the
' combo lists so that stored values can be selected by ID. It copies each setting into its control
' and re-enables warnings only at the end. CheckEscolaSIGA reads the Edubox check boxes, so it
' depends on them being set earlier in that pass. SaveFileToDB resizes a chosen image and saves it
' for the school, then reloads the logo preview and the cached report logos whether or not the
' save worked.
Imports Pessoal.UserHelper
Imports InovarServices.Edubox
Imports InovarDal
Imports Pessoal.Vars
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports System.Drawing.Imaging
Imports Gizmox.WebGUI.Common.Resources
Imports InovarMais.Core.Extensions
Imports System.Drawing
Imports InovarServices.Pessoal

Partial Public Class MenuConfiguracoes
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Private WithEvents btEduboxFaltasTest As Gizmox.WebGUI.Forms.Button
    Private WithEvents btnInfoEduboxFaltas As Gizmox.WebGUI.Forms.Panel
    Private WithEvents btUtilizDespFaltas As Gizmox.WebGUI.Forms.Button
    Private WithEvents GroupBox7 As Gizmox.WebGUI.Forms.GroupBox
    Private WithEvents btPoliticas As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' Both IConfigureAccess properties return constants, and their setters discard any assigned
    ''' value, so the group and descriptive name cannot be changed at run time.
    ''' </summary>
    Public Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
        Set(value As String)
        End Set
    End Property
    Public Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Configurações"
        End Get
        Set(value As String)
        End Set
    End Property


    ''' <summary>
    ''' Builds hour options in HH:00 text form. The same string serves as both ID and display, so
    ''' SelectedValue in PopulateForm must match a stored string such as "08:00". Only hours 1 to 23
    ''' are offered.
    ''' </summary>
    Private Sub PreencheComboHorasAniversario()
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' Single-digit hours get a leading zero: i = 7 gives "07:00", matching the two-digit
        ' format of the second loop.
        For i As Integer = 1 To 9
            dt.Rows.Add(New Object() {"0" & i & ":00", "0" & i & ":00"})
        Next

        For i As Integer = 10 To 23
            dt.Rows.Add(New Object() {i & ":00", i & ":00"})
        Next

        dt.AcceptChanges()

        Gui.FillCombo(Me.cmbHoraEnvioEmailsAniversario, dt, "Value", "ID")
        cmbHoraEnvioEmailsAniversario.SelectedItem = Nothing
    End Sub

    Private Sub PreencheComboTipoTaxaIRS()
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' Rows are added in the dictionary's enumeration order, with the integer key as value
        ' member and the text as display.
        Dim dictDados As Dictionary(Of Integer, String) = New ConfiguracoesService().GetConfigTiposTaxasParaIRSRetroativos

        For Each i As Integer In dictDados.Keys
            dt.Rows.Add(New Object() {i, dictDados(i)})
        Next

        dt.AcceptChanges()

        Gui.FillCombo(Me.cmbTipoTaxaIRS, dt, "Value", "ID")
        cmbTipoTaxaIRS.SelectedItem = Nothing
    End Sub

    Private Sub PreencheComboTemposDias()
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' Only 4 and 5 are offered, stored as integer IDs so they line up with the integer setting
        ' assigned in PopulateForm.
        dt.Rows.Add(New Object() {4, 4})
        dt.Rows.Add(New Object() {5, 5})

        dt.AcceptChanges()

        Gui.FillCombo(Me.cmbTemposDias, dt, "Value", "ID")
        cmbTemposDias.SelectedItem = Nothing
    End Sub

    Public Sub PopulateForm()
        ' Inicio stays True and dirty warnings stay disabled for the whole load. Both are reset
        ' only at the end of this method.
        Inicio = True
        Me.Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' The combos must be filled before the saved values below are selected through
        ' SelectedValue.
        PreencheComboHorasAniversario()
        PreencheComboTipoTaxaIRS()
        PreencheComboTemposDias()

        PreencheComboFuncResponsavel()

        _UtilizadorLog = LogUtilizadorIP

        ' The email box for absence communications is shown only when prior executive
        ' authorization is configured. Its text is loaded either way.
        If ConfigAutorizacaoFaltasExecutivo() Then
            rdbtAutorizacaoPreviaSim.Checked = True
            lblEmailFaltas.Visible = True
            txtEmailComunicacaoFaltas.Visible = True
        Else
            rdbtAutorizacaoPreviaNao.Checked = True
            lblEmailFaltas.Visible = False
            txtEmailComunicacaoFaltas.Visible = False
        End If
        txtEmailComunicacaoFaltas.Text = EmailsParaComunicacaoFaltas

        chkComunFaltaGestorSupervisor.Checked = Escola_ComunFaltasFluxoGestorSuperv
        pnlComunFaltaGestorSuper.Visible = Escola_ComunFaltasFluxoGestorSuperv

        ' The salary options are nested. With process management off, no salary panel is shown.
        ' The responsible-employee combo is revealed and selected only when management is on but
        ' salary processes are not.
        If EscolaUsaGestaoProcessos Then
            optGestaoSim.Checked = True
            paGestaoVencimentos.Visible = True
            If EscolaUsaGestaoProcessosVenc Then
                optGestaoVencSim.Checked = True
            Else
                optGestaoVencNao.Checked = True
                paFuncResponsavelVenc.Visible = True
                cmbFuncResponsavel.SelectedValue = EscolaGestProcVencFKResponsavel
            End If
        Else
            optGestaoNao.Checked = True
        End If

        PreencheAnosCivis()

        If TratarNumDiasSSHorIncompletos Then
            optSSSim.Checked = True
        Else
            optSSNao.Checked = True
        End If

        cmbTipoTaxaIRS.SelectedValue = TipoTaxaIRSRetroativos
        cmbTemposDias.SelectedValue = TemposEmDiasFerias

        txtServidorSMTP.Text = EmailSMTP
        txtLoginSMTP.Text = EmailLoginSMTP
        txtPasswordSMTP.Text = EmailPasswSMTP
        txtPortaSMTP.Text = EmailPortaSMTP
        chkSSL.Checked = EmailSSL

        txtEmailNomeAmigavel.Text = EmailNomeAmigavel
        txtEmailResponderPara.Text = EmailResponderPara
        chkUsarEmailInstitucional.Checked = UsarEmailInstitucionalComunicacoes()

        txtWebService.Text = WebServiceSIGE3
        txtPortalUnicard.Text = PortalUnicardSIGE

        PreencheLogotipos()

        Update1.PopulateForm()

        ' Edubox settings come from the permission service for the logged user and IP address, not
        ' from UserHelper.
        Dim pe As InovarServices.Edubox.PermissaoEdubox.EduboxConfig = PermissaoEdubox.GetConfig(LogUtilizadorIP, LogIPAdress)
        Me.txtSenhaEdubox.Text = pe.ApiKey
        Me.chkEdubox.Checked = pe.AtivoParaInovarPessoal
        ShowHideEduboxControls()

        dirtyWarning.RemoveControlToHandlerWhenDirty(txtSenhaEdubox)

        ' Records the Edubox state as loaded, read after the check box has been set from the
        ' config.
        _PermissaoEdubox = chkEdubox.Checked

        chkEduboxFaltas.Checked = UserHelper.Escola_EnviaFaltasSIGA
        txtEduboxFaltasEndpoint.Text = UserHelper.Escola_EndPointFaltasSIGA
        txtEduboxFaltasLogin.Text = UserHelper.Escola_LoginFaltasSIGA
        txtEduboxFaltasPassw.Text = UserHelper.Escola_PasswFaltasSIGA

        ' CheckEscolaSIGA reads chkEdubox and chkEduboxFaltas, so this runs after both are
        ' assigned for this load.
        btPostoAcessoSige.Visible = EscolaNIFEscola = "600021777" OrElse CheckEscolaSIGA() OrElse Trim(txtPortalUnicard.Text) <> ""

        chkConfigHorasEmailAniversario.Checked = EscolaAniversarioConfigHoraEnvio
        cmbHoraEnvioEmailsAniversario.SelectedValue = EscolaAniversarioHoraEnvio
        txtAniversario_BCC.Text = EscolaAniversarioBCC
        txtAniversario_Assunto.Text = EscolaAniversarioAssunto
        txtAniversario_Texto.Text = EscolaAniversarioTexto

        Dim oAne As InovarServices.DALDTOs.DTOAnexoEmail = ServicoConfiguracoes.GetDadosAnexoEmail()
        txtAnexoEmail.Text = oAne.Nome_Anexo

        DefineAcesso()

        ' This visibility is decided after DefineAcesso, so it is the last assignment for this
        ' control in the load. The box shows for Inovar-type users or when the school's NIF equals
        ' a fixed literal.
        Me.chkComunFaltaGestorSupervisor.Visible = TipoUtilizadorProgramaInovar OrElse EscolaNIFEscola = "600085767"

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
        Inicio = False
    End Sub

    ''' <summary>
    ''' Returns True only when the school's MISI code yields a non-empty Edubox GUID key and at
    ''' least one of the two Edubox check boxes is ticked. Because it reads the controls, the result
    ''' depends on when it is called.
    ''' </summary>
    Private Function CheckEscolaSIGA() As Boolean
        Dim _sg As String = (New InovarServices.Edubox.RH_EduboxService).GetGuidKey(EscolaCodigoEscolaMISI)
        If _sg <> "" Then

            Return (chkEdubox.Checked OrElse chkEduboxFaltas.Checked)

        End If
        Return False

    End Function

    ''' <summary>
    ''' Unlike the other combos, this binds directly to the table's DefaultView. Descricao is the
    ''' display text and the employee PK is the value, which matches the
    ''' EscolaGestProcVencFKResponsavel value selected in PopulateForm.
    ''' </summary>
    Private Sub PreencheComboFuncResponsavel()

        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        For Each dtR As InovarServices.DALDTOs.DTOGenericoComboBoxListas In ServicoComboBox.DaListaFuncionariosResponsaveis(0, True)
            dt.Rows.Add(New Object() {dtR.PK_Tabela, dtR.Descricao_Valor})
        Next

        dt.AcceptChanges()
        Me.cmbFuncResponsavel.DataSource = dt.DefaultView
        Me.cmbFuncResponsavel.DisplayMember = "Descricao"
        Me.cmbFuncResponsavel.ValueMember = "ID"
        Me.cmbFuncResponsavel.SelectedItem = -1
    End Sub

    Private Sub CriaNovoAno()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' For last civil year N, creates year N+1. The user tag is "N.A.-" plus the logged user,
        ' cut to 50 characters by Left. The last argument is the negation of
        ' Escola_PortuguesaMocambique. The year list is reloaded afterwards.
        ServicoAnoLectivo.CriaNovoAnoCivil(IDDaEscola,
                                           CInt(UltimoAnocivil + 1),
                                           Microsoft.VisualBasic.Left("N.A.-" & LogUtilizadorIP, 50),
                                           Not Escola_PortuguesaMocambique)
        PreencheAnosCivis()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the file read-only and decodes it to learn its width and format. ResizeAs then
    ''' produces bytes at most 200 pixels wide, while narrower images keep their width: a width of
    ''' 150 stays 150, and 640 becomes 200. The height argument 0 is passed as it stands.
    ''' </summary>
    Private Sub SaveFileToDB(ByVal strFilePath As String)

        Me.Cursor = Cursors.WaitCursor

        Dim fsImage As System.IO.FileStream = Nothing
        Dim objImage As Image = Nothing

        Try
            fsImage = New System.IO.FileStream(strFilePath, _
                                                     System.IO.FileMode.Open, _
                                             System.IO.FileAccess.Read)

            objImage = Image.FromStream(fsImage)

            Dim maxWidth As Integer = 200
            If objImage.Width < maxWidth Then maxWidth = objImage.Width

            Dim img As Byte() = fsImage.ResizeAs(objImage.RawFormat, maxWidth, 0)

            fsImage.Close()

            ' The DAL object is constructed with the Fk_Escola column and the school ID as its
            ' lookup, and the school ID is also assigned before saving.
            Dim dalLogo As DALIMAGENS.LogotiposRelatoriosPessoal = New DALIMAGENS.LogotiposRelatoriosPessoal(DALIMAGENS.LogotiposRelatoriosPessoal.Columns.Fk_Escola, IDDaEscola)
            dalLogo.Fk_Escola = IDDaEscola
            dalLogo.LogotipoEscola = img
            pictLogotipoEscola.BackgroundImage = CType(MyResources.GetImage(MyResourcesImages.sem_foto), ResourceHandle)
            pictLogotipoEscola.Update()
            dalLogo.LogotipoEscolaDireita = True

            dalLogo.Save(LogUtilizadorIP)

        Catch ex As Exception
            Utils.MostraMessageBox("Logotipos", "Erro ao guardar o Logotipo na Base de Dados.")
        Finally
            If objImage IsNot Nothing Then objImage.Dispose()
            If fsImage IsNot Nothing Then fsImage.Close()
            PreencheLogotipos()
            Variaveis.CarregaLogotiposRelatorios(IDDaEscola)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only sets up and shows a single-file dialog. It neither reads the chosen path nor calls
    ''' SaveFileToDB itself.
    ''' </summary>
    Private Sub AlteraImagemLogotipo()
        Me.Cursor = Cursors.WaitCursor
        OpenFileDialog1.Multiselect = False
        ' JPEG is the first filter and so the one initially offered. The last entry allows any
        ' file type, which Image.FromStream in SaveFileToDB must then be able to decode.
        OpenFileDialog1.Filter = "Ficheiros JPEG (*.jpg)|*.jpg|Ficheiros GIF (*.gif)|*.gif|Ficheiros PNG (*.png)|*.png|Todos os Ficheiros (*.*)|*.*"
        OpenFileDialog1.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
End Class
