' A user control that identifies a staff member by name, file and municipal numbers and a photo,
' offers a profile selector built from the logged-in user's roles, and keeps a school-year and a
' civil-year combo in step with the session. PopulateForm must run first: it fills the profiles,
' calls FillCombo, then preselects both years while Inicio is True, so the year handlers ignore
' those changes. PopulateFuncionario sets _PKPessoal, which the photo path reads: double-click,
' FileOk size check, SaveFileToDB, then FillFoto to redraw.
Imports System.IO
Imports Pessoal.Utils
Imports System.Drawing
Imports Pessoal.BaseForm
Imports InovarServices

Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports System.Web
Imports System.Web.Security

Public Class IdentificaPessoal
    Inherits UserControlWithAnoLectivo

    Public Event MudouPerfil(perfil As String)

    Dim ServicoUtilizadores As New UtilService
    Dim sImagem As New ImagensService
    Dim ServicoComboBox As New ComboBoxService
    ''' <summary>
    ''' Starts True, so the year combo handlers stay inert until PopulateForm reaches its end and
    ''' clears it.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' Zero means no staff member is loaded; the photo double-click does nothing while it is zero.
    ''' </summary>
    Private _PKPessoal As Integer = 0

    Public Sub PopulateFuncionario(IDFuncionario As Integer)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' Stored before the load, so the photo handlers target this ID even when no record is
        ' found.
        _PKPessoal = IDFuncionario
        Me.lblNome.Visible = True
        ctrlFoto.Visible = True
        Dim objFun As New InovarDal.DALPESSOAL.Pessoal(IDFuncionario)
        If objFun.IsNew Then
            lblNome.Text = ""
        Else
            Dim strAux As String = ""
            If objFun.NumArquivo IsNot DBNull.Value Then
                strAux = "Nº Arquivo: " & objFun.NumArquivo
            End If

            ' The municipal number is only added for non-teaching staff ("N") flagged for export
            ' and holding a value.
            If objFun.Docente = "N" AndAlso objFun.ExportarParaMunicipioHasValue AndAlso objFun.ExportarParaMunicipio AndAlso objFun.NumeroFuncionarioMunicipio IsNot DBNull.Value Then
                strAux = strAux & "    Nº Município: " & objFun.NumeroFuncionarioMunicipio
            End If

            ' With no numbers the label is just "Numproc - Nome"; otherwise the numbers line comes
            ' first, then a blank line, then the name.
            If Trim(strAux) = "" Then
                Me.lblNome.Text = (objFun.Numproc & " - " & objFun.Nome)
            Else
                Me.lblNome.Text = strAux & vbCrLf & vbCrLf & (objFun.Numproc & " - " & objFun.Nome)
            End If

        End If
        FillFoto(IDFuncionario)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub FillFoto(IDPessoal As Integer)
        ' An ID of zero skips the service call and falls back to the default user image.
        If IDPessoal <> 0 AndAlso ServicoUtilizadores.VerificaUtilizadorTemFoto(IDPessoal) Then
            ctrlFoto.BackgroundImage = New DBFileResourceHandle(IDPessoal)
        Else
            ctrlFoto.BackgroundImage = MyResources.GetImage(MyResourcesImages.FotoUser)
        End If
        ctrlFoto.Update()
    End Sub

    Public Sub EscondeDadosFuncionario()
        Me.LblUtilizadorLogin.Visible = False
        Me.lblNome.Visible = False
        ctrlFoto.Visible = False
    End Sub

    Public Sub MostraUltimoAcessoFuncionario()
        Dim ServicoTabelasGgerais As New TabelasGeraisService
        Dim DtUltimomovimento = ServicoTabelasGgerais.GetUltimoAcessoUtilizador(TipoIDUtilizadorProgramaPKUtilizador, IDControloDeAcesso)
        Me.LblUtilizadorLogin.Text = "Último acesso em " & DtUltimomovimento
        Me.LblUtilizadorLogin.Visible = True
    End Sub

    Public Sub PopulateForm()
        Inicio = True
        Me.LblUtilizadorLogin.Visible = False

        ' Returning here leaves Inicio True, so the year handlers keep ignoring every selection
        ' change.
        If PortaIGEFE Then
            Exit Sub
        End If
        Dim SoNaoDocente As Boolean = False
        ' The INOVAR_BASE type gets two fixed entries, administrators get "Supervisor" plus every
        ' role not already listed, and all other users get only the roles of the session user.
        If TipoUtilizadorProgramaInovar_Base Then
            'Caso INOVAR_BASE
            Me.CmbPerfis.Items.Add("INOVAR")
            Me.CmbPerfis.Items.Add("Supervisor")
        ElseIf TipoUtilizadorProgramaAdministrador Then
            'Supervisor
            Me.CmbPerfis.Items.Add("Supervisor")
            Dim TodosPerfis = Roles.GetAllRoles()
            For Each perfil As String In TodosPerfis
                If Not CmbPerfis.Items.Contains(perfil) Then
                    Me.CmbPerfis.Items.Add(perfil)
                End If
            Next
        Else
            ' restante casos
            Dim TodosPerfilItens = Roles.GetRolesForUser(HttpContext.Current.Session("MyUserName"))
            Dim quantos = TodosPerfilItens.Count()
            ' A user holding exactly these two roles gets no visible selector.
            If quantos = 2 AndAlso TodosPerfilItens.ContainsAll({"Docente", "Não Docente"}) Then
                SoNaoDocente = True
            End If
            For Each perfil As String In TodosPerfilItens
                Me.CmbPerfis.Items.Add(perfil)
            Next
        End If

        If Me.CmbPerfis.Items.Count > 0 Then
            Me.CmbPerfis.SelectedIndex = 0
        End If
        ' The selector is only usable when there is more than one profile to pick from.
        Me.CmbPerfis.Enabled = (Me.CmbPerfis.Items.Count > 1)

        If SoNaoDocente Then
            Me.CmbPerfis.Enabled = False
            Me.LblUtilizador.Visible = False
            Me.CmbPerfis.Visible = False
        Else
            Me.LblUtilizador.Visible = True
            Me.CmbPerfis.Visible = True
        End If

        ' Only these user types are told the photo can be changed, matching the check in
        ' ctrlFoto_DuploClick.
        If TipoUtilizadorProgramaServicos OrElse TipoUtilizadorProgramaAdministrador Then
            ToolTip1.SetToolTip(ctrlFoto, "Duplo Click para alterar foto")
            ctrlFoto.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        End If

        FillCombo()

        ' The first four characters are the starting civil year, e.g. "2023/2024" gives 2023,
        ' which matches the ID column FillCombo gives the school-year combo.
        If Trim(AnoLectivoTexto) <> "" Then
            Me.CmbAnoLetivo.SelectedValue = CInt(Mid(AnoLectivoTexto, 1, 4))
        End If

        If Trim(AnoCivilPrograma) <> "0" Then
            Me.CmbAnoEconomico.SelectedValue = AnoCivilPrograma
        End If

        ' With nothing selected, SelectedValue is Nothing and CInt turns it into 0.
        Me.AnoCivil = CInt(Me.CmbAnoEconomico.SelectedValue)
        Me.Anolectivo = CInt(Me.CmbAnoLetivo.SelectedValue)

        UserHelper.AnoCivilAtivoNaSessao = CInt(Me.CmbAnoEconomico.SelectedValue)
        UserHelper.AnoLetivoAtivoNaSessao = CInt(Me.CmbAnoLetivo.SelectedValue)

        ' The last-access line is only shown to non-teaching auxiliary staff and teachers.
        If TipoUtilizadorProgramaAuxiliarNaoDocente OrElse TipoUtilizadorProgramaProfessor Then
            MostraUltimoAcessoFuncionario()
        Else
            Me.LblUtilizadorLogin.Visible = False
        End If

        Inicio = False
    End Sub

    Private Sub cmbPerfis_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbPerfis.SelectedValueChanged
        ' Every profile change also reloads with ID 0, which resets _PKPessoal and shows the
        ' default photo.
        RaiseEvent MudouPerfil(Me.CmbPerfis.GetItemText(Me.CmbPerfis.SelectedItem))
        PopulateFuncionario(0)
    End Sub

    Private Sub ctrlFoto_DuploClick() Handles ctrlFoto.DoubleClick
        Select Case True
            Case TipoUtilizadorProgramaAdministrador, TipoUtilizadorProgramaServicos
                ' Needs a loaded staff member, since the saved photo is keyed by _PKPessoal.
                If Not _PKPessoal = 0 Then
                    OpenFileDialog1.ShowDialog()
                End If
        End Select
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        Dim test As Gizmox.WebGUI.Forms.OpenFileDialog
        test = CType(sender, Gizmox.WebGUI.Forms.OpenFileDialog)

        Dim fname As String = test.FileName
        Dim FnameApenas As String = ""
        FnameApenas = FnameApenas & Path.GetFileName((CType(test.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle)).PostedFileName)

        ' The limit passed is 1, matching the 1MB stated in the message.
        If CheckFicheiroUltrapassaTamanhoMaximo(1, test.Files(0).ContentLength) Then
            MostraMessageBox("Foto", "Não pode anexar fotos com tamanho superior a 1MB")
            Exit Sub
        End If

        If fname <> "" And FnameApenas <> "" Then
            ' Looks up the existing image key of this staff member, which SaveFileToDB passes on
            ' when storing.
            Dim IDImagem As Integer = sImagem.GetPKImagemPessoal(_PKPessoal)
            SaveFileToDB(IDImagem, _PKPessoal, fname)
            FillFoto(_PKPessoal)
        End If

    End Sub

    Private Function SaveFileToDB(IDImagem As Integer, IDPessoal As Integer, strFilePath As String) As Integer
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' read a jpg file into memory.
        Dim retValue As Integer = 0
        Try
            Using stream As New FileStream(strFilePath, FileMode.Open, FileAccess.Read)
                Dim x As System.Drawing.Image = System.Drawing.Image.FromStream(stream)
                ' Width is capped at 200 pixels: an 800-wide picture becomes 200 wide, a 150-wide
                ' one keeps 150.
                Dim tam As Integer = 200
                If x.Width < tam Then tam = x.Width
                x.Dispose()
                Dim arrContent As Byte() = InovarMais.Core.Extensions.Images.ResizeAs(stream, Imaging.ImageFormat.Jpeg, tam, 0)
                retValue = sImagem.GravaFotoPessoal(IDImagem, IDPessoal, arrContent, LogUtilizadorIP)
            End Using
        Catch exp As Exception
            Utils.MostraMessageBox("Erro ao guardar a Foto na Base de Dados", exp.ToString())
            ' For an Integer function this returns 0, so callers get the same value as an unset
            ' retValue.
            Return Nothing
        Finally
            ' Runs on success and failure alike, so the wait cursor never stays on.
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End Try
        Return retValue
    End Function

    Private Sub FillCombo()
        ' The data source is cleared first because a bound combo's items cannot be cleared
        ' directly.
        Me.CmbAnoLetivo.DataSource = Nothing
        Me.CmbAnoLetivo.Items.Clear()

        Me.CmbAnoEconomico.DataSource = Nothing
        Me.CmbAnoEconomico.Items.Clear()

        Dim tblValor As DataTable = New DataTable
        tblValor.Columns.Add("ID", GetType(Int32))
        tblValor.Columns.Add("Valor", GetType(String))

        Dim tblAnoCivil As DataTable = New DataTable
        tblAnoCivil.Columns.Add("ID", GetType(Int32))
        tblAnoCivil.Columns.Add("Valor", GetType(String))

        ' Each entry adds one row to both tables, both keyed by the civil year, so a school year
        ' is selected by the civil year it starts in.
        For Each AC As InovarServices.DALDTOs.DTOAnoLectivoAnoCivil In ServicoComboBox.DaListaAnosCivisLectivos()
            tblValor.Rows.Add(AC.AnoCivil, AC.AnoLectivo)
            tblAnoCivil.Rows.Add(AC.AnoCivil, AC.AnoCivil)
        Next
        tblValor.AcceptChanges()

        Gui.FillCombo(Me.CmbAnoLetivo, tblValor, "Valor", "ID")
        Gui.FillCombo(Me.CmbAnoEconomico, tblAnoCivil, "Valor", "ID")

        ' Tag -1000 serves as the last-handled value, so the first real selection always differs
        ' from it.
        Me.CmbAnoLetivo.SelectedItem = Nothing
        CmbAnoLetivo.Tag = -1000

        Me.CmbAnoEconomico.SelectedItem = Nothing
        CmbAnoEconomico.Tag = -1000


    End Sub

    Private Sub cmbAnoLetivo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAnoLetivo.SelectedIndexChanged
        ' The Tag comparison skips a reselection of the value already applied, avoiding redundant
        ' session writes.
        If CmbAnoLetivo.SelectedItem Is Nothing Or Inicio Then Exit Sub
        If CInt(CmbAnoLetivo.Tag) = CInt(CmbAnoLetivo.SelectedValue) Then Exit Sub
        CmbAnoLetivo.Tag = CmbAnoLetivo.SelectedValue
        Dim selectedIDAnoLetivo As Integer = CInt(CmbAnoLetivo.SelectedValue)
        Anolectivo = selectedIDAnoLetivo
        ' The shown text, e.g. "2023/2024", is what PopulateForm later parses back into the
        ' selected value.
        UserHelper.AnoLectivoTexto = CmbAnoLetivo.GetItemText(CmbAnoLetivo.SelectedItem)
        UserHelper.AnoLetivoAtivoNaSessao = selectedIDAnoLetivo
    End Sub
    Private Sub cmbAnoEconomico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAnoEconomico.SelectedIndexChanged
        ' Same guards as the school-year handler; only the number is stored, no text.
        If CmbAnoEconomico.SelectedItem Is Nothing Or Inicio Then Exit Sub
        If CInt(CmbAnoEconomico.Tag) = CInt(CmbAnoEconomico.SelectedValue) Then Exit Sub
        CmbAnoEconomico.Tag = CmbAnoEconomico.SelectedValue
        Dim selectedAnoCivil As Integer = CInt(CmbAnoEconomico.SelectedValue)
        AnoCivil = selectedAnoCivil
        UserHelper.AnoCivilAtivoNaSessao = selectedAnoCivil
    End Sub

End Class
