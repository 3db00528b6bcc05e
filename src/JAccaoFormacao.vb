' Edits one training-action record in a dialog and hands the result back through the
' AccaoFormacaoAdicionada event. The caller sets Accao (or leaves it Nothing for a new record),
' Docente and fkPessoal, then calls PopulateForm, which builds the year list, copies Accao into
' the controls, draws the escalão grid and locks fields for escalões below the current IGEFE
' escalão. Adding, editing or deleting an escalão redraws the grid from Accao._ListaEscaloes and
' recomputes the hours-left box as TxtHoras minus the escalão total. An attachment chosen in the
' file dialog is read into the DTODoc list. cmdGravar_Click validates, builds a new DTO from the
' controls, closes and disposes the form, then raises the event.
Partial Public Class JAccaoFormacao
    Inherits InovarMais.Core.Web.FormBase

#Region " Global Variables"

    ''' <summary>
    ''' Record being edited, or Nothing for a new one. CheckHorasPorUtilizar, PreencheEscaloesHoras,
    ''' CriouEscalaoes and the DTO construction on save read its _ListaEscaloes directly, so those
    ''' paths need it set.
    ''' </summary>
    Dim _Accao As InovarServices.DALDTOs.DTOPessoalAccaoFormacao
    ''' <summary>
    ''' Decides the year label format in CarregaComboAnos, so it must be set before PopulateForm
    ''' runs.
    ''' </summary>
    Dim _Docente As Boolean
    ''' <summary>
    ''' Written into a newly created attachment DTO in SaveFileToDTO.
    ''' </summary>
    Dim _fkPessoal As Integer
    Dim sImagens As New InovarServices.Pessoal.ImagensService
    Dim filepath As String
    ''' <summary>
    ''' Attachment list sent with the saved DTO. PopulateForm points it at
    ''' Accao.Anexos_AccaoFormacao; SaveFileToDTO only ever adds or overwrites its first entry, so
    ''' it holds at most one file.
    ''' </summary>
    Dim DTODoc As New List(Of InovarServices.DALDTOs.DTODocumentoPessoalAccaoFormacao)
    ''' <summary>
    ''' Stays 0 for a new record; PopulateForm copies the record key here so a newly attached file
    ''' is linked to it.
    ''' </summary>
    Dim PKPessoalAccao As Integer = 0

    ''' <summary>
    ''' 0 turns off every IGEFE lock. Otherwise an escalão whose number is below this value counts
    ''' as validated: it cannot be deleted, and the main fields are disabled.
    ''' </summary>
    Dim _EscalaoIGEFEAtual As Integer = 0
    ''' <summary>
    ''' Sent as the Editado argument of AccaoFormacaoAdicionada. Within this class it is only read,
    ''' so its value comes from the caller.
    ''' </summary>
    Public _EditadoAntesGuardado As Boolean = False

    ''' <summary>
    ''' Icon placed in the delete column of every grid row; DGEscaloes_CellClick treats clicks in
    ''' that column as delete requests.
    ''' </summary>
    Private ImgApagar As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle = MyResources.GetIcon(MyResourcesIcons.delete)

#End Region

#Region " Properties "

    <System.ComponentModel.Browsable(False)>
    Public Property Accao() As InovarServices.DALDTOs.DTOPessoalAccaoFormacao
        Get
            Return (_Accao)
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOPessoalAccaoFormacao)
            _Accao = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property Docente() As Boolean
        Get
            Return (_Docente)
        End Get
        Set(ByVal value As Boolean)
            _Docente = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property fkPessoal() As Integer
        Get
            Return (_fkPessoal)
        End Get
        Set(ByVal value As Integer)
            _fkPessoal = value
        End Set
    End Property
#End Region

#Region " Events "
    ''' <summary>
    ''' Raised only after the form is closed and disposed. It carries a newly built DTO, not the
    ''' Accao instance.
    ''' </summary>
    Public Event AccaoFormacaoAdicionada(ByVal AccaoFormacao As InovarServices.DALDTOs.DTOPessoalAccaoFormacao, ByVal Editado As Boolean)
#End Region

#Region " Methods "
    ''' <summary>
    ''' Recomputes hours left as TxtHoras minus the escalão hours. Example: hours 25 with escalões
    ''' of 10 and 8 gives 7. Escalões of 30 give -5, which is clamped to 0; the save-time check that
    ''' total hours must cover the escalões still rejects that case. The alert icon is hidden
    ''' because the box now holds the derived value.
    ''' </summary>
    Private Sub CheckHorasPorUtilizar()

        Dim NumHorasPrograma = 0.0
        Dim NumHorasOcupadas = 0.0
        Dim NumHorasPorUtilizar = 0.0

        ' Non-numeric text leaves the programme hours at 0, so hours left becomes 0.
        If IsNumeric(TxtHoras.Text) Then
            NumHorasPrograma = TxtHoras.Text
        End If
        If Not _Accao._ListaEscaloes Is Nothing Then
            NumHorasOcupadas = _Accao._ListaEscaloes.Sum(Function(x) x._Horas)
        End If
        NumHorasPorUtilizar = NumHorasPrograma - NumHorasOcupadas
        If NumHorasPorUtilizar < 0 Then NumHorasPorUtilizar = 0
        Me.txtHorasPorUtilizar.Text = NumHorasPorUtilizar

        ''limpa a aviso

        Me.pictAlerta.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the year combo from UserHelper.AnoCivilPrograma down to 1970, newest first. For
    ''' Docente the label is a school year: 2023 gives Mid "23"+1 = 24, so "2023/24"; 2008 gives 9,
    ''' padded to "2008/09"; 1999 gives 100, shown as "1999/00". ID and Descricao hold the same
    ''' label, so Accao.Ano must use the same format for PopulateForm to select it.
    ''' </summary>
    Private Sub CarregaComboAnos()
        '--------------------------------------------------------------------------------------------
        ' Carrega os anos disponíveis para a inscrição em programa
        '--------------------------------------------------------------------------------------------
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        For i As Integer = UserHelper.AnoCivilPrograma To 1970 Step -1

            Dim ano As String = ""
            Dim AnoSigefe As Integer = 0

            If Docente Then
                AnoSigefe = CInt(Mid(i, 3, 2)) + 1 : ano = i & "/" & If(AnoSigefe < 10, "0", "") & If(AnoSigefe > 99, "00", CStr(AnoSigefe))
            Else
                ano = i
            End If

            dt.Rows.Add(ano, ano)
            dt.AcceptChanges()
        Next

        Me.CmbAnoLectivo.DataSource = dt.DefaultView
        Me.CmbAnoLectivo.DisplayMember = "Descricao"
        Me.CmbAnoLectivo.ValueMember = "ID"
        ' Nothing is preselected, so a new record fails validation until the user picks a year.
        Me.CmbAnoLectivo.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Must be called after Accao, Docente and fkPessoal are set. With Accao Nothing it only
    ''' prepares the year list and the hours validator, which gives a blank form for a new record.
    ''' </summary>
    Public Sub PopulateForm(ByVal EscalaoIGEFEAtual As Integer)

        _EscalaoIGEFEAtual = EscalaoIGEFEAtual

        CarregaComboAnos()

        ' decimal aceita virgula, pontos e separadores de milhalhar
        Me.TxtHoras.Validator = Utils.PositiveAndNegativeDecimal_V2()

        If Not Accao Is Nothing Then

            PKPessoalAccao = Accao.PK_RegBioAccaoFormacao

            'Ano Lectivo
            Me.CmbAnoLectivo.SelectedValue = Accao.Ano

            'Instituição
            Me.txtInstituicao.Text = Accao._Instituicao

            ' formação
            Me.txtFormacao.Text = Accao.Formacao

            ' horas
            Me.TxtHoras.Text = Accao.Horas

            'Horas por utilizar
            Me.txtHorasPorUtilizar.Text = Accao._NumHorasPorUtilizar

            ' data inicio
            Me.msktxtDataInicio.Text = Accao._DataInicio

            ' data termo
            Me.msktxtDataTermo.Text = Accao._DataTermo

            ' creditos
            Me.TxtCreditos.Text = Accao.Creditos

            'Classificação
            Me.txtClassificacao.Text = Accao._Classificacao

            'Artigo 8º e 9º
            Me.chkArtigo8.Checked = Accao._Artigo8
            Me.chkArtigo9.Checked = Accao._Artigo9

            ' Descrição do Documento se não tiver null
            Me.txtObservacoes.Text = Accao.Observacoes

            'Anexo
            DTODoc = Accao.Anexos_AccaoFormacao
            ' Only the first attachment's description is shown, matching the single-attachment
            ' handling elsewhere.
            If Accao.Anexos_AccaoFormacao.Count > 0 Then
                Me.txtAnexo.Text = Accao.Anexos_AccaoFormacao(0).Descricao_Ficheiro
            End If

            ' The grid is filled before the consistency check so the user can see the rows the
            ' warning refers to.
            PreencheEscaloesHoras()

            Dim TotalHorasEscaloes As Decimal = 0
            If Not Accao._ListaEscaloes Is Nothing Then
                TotalHorasEscaloes = Accao._ListaEscaloes.Sum(Function(x) x._Horas)
            End If

            ' Flags a stored hours-left value that disagrees with Horas minus the escalão total.
            ' Example: Horas 20 with escalões totalling 12 must store 8; a stored 10 shows the
            ' alert icon with the explanatory tooltip until CheckHorasPorUtilizar runs.
            If Me.Accao._NumHorasPorUtilizar <> Me.Accao.Horas - TotalHorasEscaloes Then
                Me.pictAlerta.Visible = True
                Me.ToolTip1.SetToolTip(Me.pictAlerta, GetErroHorasUtilizar())
            End If

            ' bloqueio de campos relativos a acções já validadas pelo IGEFE - 09/01/2024

            CheckBloqueioIGEFE()

        End If

        ' On the municipal portal the form is read-only: inputs are disabled and every button is
        ' hidden.
        If UserHelper.PortalMunicipio Then
            RecurseDisable(Me, False)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from Accao._ListaEscaloes. Each row's Tag holds its DTO, so the click
    ''' handlers work on that same object and ApagaEscalao can pass it to Remove. If the list is
    ''' Nothing the grid is left as it was.
    ''' </summary>
    Private Sub PreencheEscaloesHoras()
        If Accao._ListaEscaloes IsNot Nothing Then
            Me.DGEscaloes.Clear()
            For Each escalao In Accao._ListaEscaloes
                Me.DGEscaloes.Rows.Add(escalao._Escalao, escalao._Horas, Me.ImgApagar)
                Me.DGEscaloes.LastRow.Tag = escalao
            Next
        End If
    End Sub

    ''' <summary>
    ''' Desabilita todos os controlos
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Gizmox.WebGUI.Forms.Control, ByVal state As Boolean)
        ' Walks depth-first through nested containers. Buttons are hidden as well as disabled;
        ' control types not listed here are left alone.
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
                ctrl.Enabled = state
            End If
            If TypeOf ctrl Is Gizmox.WebGUI.Forms.CheckBox Then
                ctrl.Enabled = state
            End If
            If TypeOf ctrl Is Gizmox.WebGUI.Forms.DataGridView Then
                ctrl.Enabled = state
            End If
        Next
    End Sub

#End Region
#Region " Botões de Comando "

    ''' <summary>
    ''' Collects every field error into one message before showing it. A second check on the
    ''' hours-left value runs only after all field errors are cleared.
    ''' </summary>
    Private Sub cmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        Dim Erro As Boolean = False

        Dim Msg As New MyOKMessageBox
        Msg.TituloMensagem = "Validação de Campos"

        '---------------------------------------------------------------------------------
        ' Verifica se o Ano foi preenchido

        If Me.CmbAnoLectivo.SelectedItem Is Nothing Then
            Msg.ConteudoMensagem &= "Não indicou o Ano Lectivo." & vbCrLf
            Erro = True
        End If

        '----------------------------------------------------------------------------------
        If Trim(Me.txtFormacao.Text) = "" Then
            Msg.ConteudoMensagem &= "Não indicou a Descrição da Formação." & vbCrLf
            Erro = True
        End If

        '----------------------------------------------------------------------------------
        If Trim(Me.txtInstituicao.Text) = "" Then
            Msg.ConteudoMensagem &= "Não indicou a Instituição da Formação." & vbCrLf
            Erro = True
        End If

        '----------------------------------------------------------------------------------

        Me.TxtHoras.Text = Utils.VerificaCamposTextoNormal(Me.TxtHoras.Text, True)
        ' The three numeric boxes are normalised first so the IsNumeric and CDbl calls below work
        ' on the cleaned text.
        Me.txtHorasPorUtilizar.Text = Utils.VerificaCamposTextoNormal(Me.txtHorasPorUtilizar.Text, True)
        Me.TxtCreditos.Text = Utils.VerificaCamposTextoNormal(Me.TxtCreditos.Text, True)


        ' Fewer than 8 characters means the mask is only partly filled, so the date is rejected
        ' before ValidaDatasCaixas is called.
        If Trim(Me.msktxtDataInicio.Text).Length < 8 OrElse Not Utils.ValidaDatasCaixas("Data de início", Me.msktxtDataInicio, False) Then
            Msg.ConteudoMensagem &= "Data de início inválida." & vbCrLf
            Erro = True
        End If

        'data termo
        If Trim(Me.msktxtDataTermo.Text).Length < 8 OrElse Not Utils.ValidaDatasCaixas("Data de termo", Me.msktxtDataTermo, False) Then
            Msg.ConteudoMensagem &= "Data de termo inválida." & vbCrLf
            Erro = True
        End If

        If Not IsNumeric(Me.TxtHoras.Text) Then
            Msg.ConteudoMensagem &= "Horas inválidas." & vbCrLf
            Erro = True
        End If

        If Not IsNumeric(Me.TxtCreditos.Text) Then
            Msg.ConteudoMensagem &= "Créditos inválidos." & vbCrLf
            Erro = True
        End If

        ' Compares totals rounded to 2 decimals. Example: Horas 10 with escalões of 6.5 and 4
        ' totals 10.5, which is above 10 and raises an error. The check is skipped when hours are
        ' not positive or there are no escalões.
        If IsNumeric(Me.TxtHoras.Text) AndAlso CInt(Me.TxtHoras.Text) > 0 AndAlso Accao._ListaEscaloes IsNot Nothing AndAlso Accao._ListaEscaloes.Count > 0 Then
            Dim HorasEscaloes = InovarServices.GLOBAL_.UtilService.Arredonda(Me.Accao._ListaEscaloes.Sum(Function(x) x._Horas), 2)
            If InovarServices.GLOBAL_.UtilService.Arredonda(CDbl(Me.TxtHoras.Text), 2) < HorasEscaloes Then
                Msg.ConteudoMensagem &= "Total de horas tem que ser maior ou igual ao total de horas no escalão." & vbCrLf
                Erro = True
            End If
        End If

        ' Rejects only dates after today; today itself is accepted because the comparison is
        ' against DateTime.Now.Date.
        If IsDate(Me.msktxtDataInicio.Text) Then
            If InovarServices.GLOBAL_.UtilService.CDateMinha(Me.msktxtDataInicio.Text) > DateTime.Now.Date Then
                Msg.ConteudoMensagem &= "A data de início tem que ser inferior ao dia de hoje." & vbCrLf
                Erro = True
            End If
        End If

        If IsDate(Me.msktxtDataTermo.Text) Then
            If InovarServices.GLOBAL_.UtilService.CDateMinha(Me.msktxtDataTermo.Text) > DateTime.Now.Date Then
                Msg.ConteudoMensagem &= "A data de termo tem que ser inferior ao dia de hoje." & vbCrLf
                Erro = True
            End If
        End If

        '----------------------------------------------------------------------------------------
        ' se Erro = true

        If Erro Then
            ' Shows the errors and stops; nothing is built or raised.
            Msg.ShowDialog()
            Exit Sub
        End If

        Dim LocAnoLectivo As String = CmbAnoLectivo.SelectedValue
        Dim LocFormacao As String = txtFormacao.Text
        Dim LocHoras As Double = CDbl(TxtHoras.Text)
        Dim LocHorasPorUtilizar As Double = CDbl(Me.txtHorasPorUtilizar.Text)
        Dim LocTotalHorasEscaloes As Double = 0

        If Me.Accao IsNot Nothing Then
            If _Accao._ListaEscaloes IsNot Nothing Then
                LocTotalHorasEscaloes = Accao._ListaEscaloes.Sum(Function(x) x._Horas)
            End If
        End If
        ' Exact equality is required. Example: Horas 30 with escalões totalling 12.5 requires the
        ' box to read 17.5. Pressing Enter in TxtHoras or changing an escalão refreshes the box to
        ' that value.
        If LocHorasPorUtilizar <> LocHoras - LocTotalHorasEscaloes Then
            MyMsg.W(Me.GetErroHorasUtilizar())
            Exit Sub
        End If

        Dim LocCreditos As Double = CDbl(TxtCreditos.Text)
        Dim LocDescr As String = Me.txtObservacoes.Text
        Dim LocDataInicio As String = ""
        Dim LocDataTermo As String = ""

        ' A date that fails IsDate is sent as an empty string.
        If IsDate(Me.msktxtDataInicio.Text) Then LocDataInicio = Me.msktxtDataInicio.Text
        If IsDate(Me.msktxtDataTermo.Text) Then LocDataTermo = Me.msktxtDataTermo.Text

        ' cria variavéis para actualizar uma acção escolher

        Dim PKAcao As Integer = 0
        Dim OrigemRegistoIGEFE As Boolean = False

        If Not Me.Accao Is Nothing Then
            PKAcao = Me.Accao.PK_RegBioAccaoFormacao
            OrigemRegistoIGEFE = Me.Accao._OrigemRegistoIGEFE
        End If

        ' A fresh DTO is built from the controls instead of changing Accao. PKAcao 0 marks a new
        ' record, and the IGEFE origin flag is carried over from the existing one.
        Dim LAccaoFormacao As New InovarServices.DALDTOs.DTOPessoalAccaoFormacao(PKAcao, LocAnoLectivo, LocFormacao, LocHoras, LocDescr, LocCreditos, Me.DTODoc, Me.txtInstituicao.Text, LocDataInicio, LocDataTermo, Me.txtClassificacao.Text, Me.chkArtigo8.Checked, Me.chkArtigo9.Checked, LocHorasPorUtilizar, OrigemRegistoIGEFE, Accao._ListaEscaloes)

        Dim FormacaoEditada As Boolean = False
        If Accao IsNot Nothing Then
            FormacaoEditada = True
        End If

        ' The form is closed and disposed before the event is raised. The handler gets only the
        ' local DTO, which does not depend on the form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent AccaoFormacaoAdicionada(LAccaoFormacao, _EditadoAntesGuardado)

    End Sub

    ''' <summary>
    ''' Shared text used by the alert tooltip, the alert click and the save-time check.
    ''' </summary>
    Private Function GetErroHorasUtilizar() As String
        Return "O valor do campo 'Horas por utilizar' não está correto." + vbCrLf + "O valor deverá ser a diferença entre o campo 'Horas' e o somatório das horas do(s) escalão(ões)."
    End Function

    ''' <summary>
    ''' Only opens the dialog; the chosen file is processed in OpenFileDialog1_FileOk.
    ''' </summary>
    Private Sub txtAnexo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnexo.DoubleClick
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' An error here is shown to the user, and the attachment field keeps its previous text.
        Try
            ' guarda ficheiro no objecto do Form Principal

            Dim ofd As Gizmox.WebGUI.Forms.OpenFileDialog = sender

            Dim strFilePath As String = ofd.FileName
            ' Only the file name is kept, without any client path. It becomes both the stored name
            ' and the description.
            Dim FileName As String = System.IO.Path.GetFileName(CType(ofd.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

            ' The 2 MB limit is checked on the uploaded content length before the empty-name and
            ' empty-file checks.
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, ofd.Files(0).ContentLength) Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                Return
            End If

            If strFilePath = "" OrElse FileName = "" Then
                Warning("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If

            If New IO.FileInfo(strFilePath).Length = 0 Then
                Warning("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If

            ' The first argument is a document key of 0. Whether a new entry is added or the
            ' existing one is replaced depends only on DTODoc.
            SaveFileToDTO(0, strFilePath, FileName, FileName)
            Me.txtAnexo.Text = FileName
        Catch ex As Exception
            Warning("Erro ao anexar o documento.")
        End Try

    End Sub

    ''' <summary>
    ''' Shows a message box; the title defaults to the attachments caption.
    ''' </summary>
    Private Sub Warning(ByVal msg As String, Optional ByVal title As String = "Anexos Acção Formação")
        Utils.MostraMessageBox(title, msg)
    End Sub

    ''' <summary>
    ''' Runs when the delete confirmation is answered Yes. It clears Accao's attachment list and
    ''' calls the service right away with the first attachment's key, or 0 when there is none,
    ''' instead of waiting for the record to be saved.
    ''' </summary>
    Private Sub ApagaDocumento()
        '----------------------------------------------------------------------------------------
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim DocPessoalAccaoFormtacao As Integer = 0
        If Accao.Anexos_AccaoFormacao.Count > 0 Then DocPessoalAccaoFormtacao = Accao.Anexos_AccaoFormacao(0).PK_DocumentoPessoal

        Me.Accao.Anexos_AccaoFormacao.Clear()
        Me.sImagens.DeleteDocumentoPessoalAccaoFormacao(DocPessoalAccaoFormtacao)
        '----------------------------------------------------------------------------------------
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the whole file into memory, sized from FileInfo.Length. The first attachment gets a
    ''' new DTO with key 0, fkPessoal and PKPessoalAccao. A later one overwrites the bytes, name and
    ''' description of entry 0, so the list never grows past one.
    ''' </summary>
    Private Sub SaveFileToDTO(ByVal IDDocumentoAccaoFormacao As Integer, ByVal strFilePath As String, ByVal NomeF As String, ByVal Descricao As String)
        '----------------------------------------------------------------------------------------
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' guarda ficheiro na base de dados

        Dim objFileStream As System.IO.FileStream
        Dim objInfo As System.IO.FileInfo
        Dim Bytes() As Byte

        Try
            objFileStream = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            objInfo = New System.IO.FileInfo(strFilePath)
            ReDim Bytes(CInt(objInfo.Length))
            Bytes = New System.IO.BinaryReader(objFileStream).ReadBytes(CInt(objInfo.Length))
            objFileStream.Close()

            If DTODoc.Count = 0 Then
                Dim LDTODoc As New InovarServices.DALDTOs.DTODocumentoPessoalAccaoFormacao(0, Me.fkPessoal, Me.PKPessoalAccao, Bytes, NomeF, Descricao)
                DTODoc.Add(LDTODoc)
            Else
                DTODoc(0).Documento_Anexo = Bytes
                DTODoc(0).Nome_Ficheiro = NomeF
                DTODoc(0).Descricao_Ficheiro = Descricao
            End If

        Catch ex As Exception
            Warning("Erro ao guardar o Documento na Base de Dados.")
        Finally
            objFileStream = Nothing
            objInfo = Nothing
            Bytes = Nothing
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when no attachment name is shown; otherwise it asks for confirmation first.
    ''' </summary>
    Private Sub btApagarAnexo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btApagarAnexo.Click
        '-----------------------------------------------------------------
        If Trim(Me.txtAnexo.Text) = "" Then Exit Sub
        '-----------------------------------------------------------------
        Dim msg As New MyYesOrNoMessageBox
        msg.TituloMensagem = "Anexo"
        msg.ConteudoMensagem = "Apagar o Anexo?"
        AddHandler msg.BotaoSimClicked, AddressOf ApagaDocumento

        msg.ShowDialog()
        '-----------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Downloads the first attachment stored on Accao, using the name shown in txtAnexo. For a new
    ''' record, Accao is Nothing, so this reports that there is no attachment even after a file has
    ''' been picked.
    ''' </summary>
    Private Sub btVerAnexo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btVerAnexo.Click
        If Not Me.Accao Is Nothing AndAlso Not Me.Accao.Anexos_AccaoFormacao Is Nothing AndAlso Me.Accao.Anexos_AccaoFormacao.Count > 0 Then
            Me.SendFile(Me.Accao.Anexos_AccaoFormacao(0).Documento_Anexo, Me.txtAnexo.Text, InovarMais.Core.Shared.DownloadContentType.Attachment)
        Else
            MyMsg.W("Não existe anexo")
        End If
    End Sub

    ''' <summary>
    ''' Reacts only to clicks in the delete column. Example: with current escalão 5, a row "3" is
    ''' blocked and a row "5" asks for confirmation. Escalão names that are not numeric are never
    ''' blocked.
    ''' </summary>
    Private Sub DGEscaloes_CellClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGEscaloes.CellClick
        If e.RowIndex >= 0 AndAlso Me.DGEscaloes.CurrentRow IsNot Nothing AndAlso e.ColumnIndex = Me.dgtApagar.Index Then
            Dim escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao = Me.DGEscaloes.Rows(e.RowIndex).Tag
            If Me._EscalaoIGEFEAtual > 0 AndAlso IsNumeric(escalao._Escalao) AndAlso CInt(escalao._Escalao) < Me._EscalaoIGEFEAtual Then
                MyMsg.W("Não pode eliminar este registo (escalão já validado)")
            Else
                MyMsg.YN("Apagar registo do escalão '" & escalao._Escalao & "'?", Sub() Me.ApagaEscalao(escalao))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row through the service straight away, logging the user IP, then removes the
    ''' same object from the local list and recomputes the grid and hours left.
    ''' </summary>
    Private Sub ApagaEscalao(ByVal Escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim BD As New InovarServices.Pessoal.PessoalServiceNew()
        BD.DeletePessoalAcaoFormacaoHorasEscalao(Escalao._PKPessoalAcaoFormacaoHorasEscalao, UserHelper.LogUtilizadorIP)
        Accao._ListaEscaloes.Remove(Escalao)
        PreencheEscaloesHoras()
        CheckHorasPorUtilizar()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub btNovoEscalao_Click(sender As Object, e As EventArgs) Handles btNovoEscalao.Click
        ' A blank escalão with key 0, no name and 0 hours; it reaches the list only if the popup
        ' raises Gravou.
        Dim Escalao = New InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao(0, "", 0)
        Dim Popup As New JFormacaoHorasEscalao
        AddHandler Popup.Gravou, AddressOf CriouEscalaoes
        Popup.PopulateForm(Escalao, Me._EscalaoIGEFEAtual)
        Popup.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds the object returned by the popup. The hint label and red save button show that the
    ''' record has unsaved changes.
    ''' </summary>
    Private Sub CriouEscalaoes(Escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao)
        Accao._ListaEscaloes.Add(Escalao)
        Me.lblInfoValidar.Visible = True
        Me.CmdGravar.BackColor = Drawing.Color.Red
        PreencheEscaloesHoras()
        CheckHorasPorUtilizar()
    End Sub

    ''' <summary>
    ''' Ignores its argument and redraws from Accao._ListaEscaloes. It therefore shows the popup's
    ''' edits only when the popup changed the same object it was given, which is the row's Tag.
    ''' </summary>
    Private Sub AtualizaEscaloes(Escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao)
        Me.lblInfoValidar.Visible = True
        Me.CmdGravar.BackColor = Drawing.Color.Red
        PreencheEscaloesHoras()
        CheckHorasPorUtilizar()
    End Sub

    Private Sub DGEscaloes_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGEscaloes.CellDoubleClick
        ' A double-click on any column except delete opens the edit popup for that row.
        If e.RowIndex >= 0 AndAlso Me.DGEscaloes.CurrentRow IsNot Nothing AndAlso Not e.ColumnIndex = Me.dgtApagar.Index Then
            Dim Escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao = Me.DGEscaloes.Rows(e.RowIndex).Tag
            Dim Popup As New JFormacaoHorasEscalao
            AddHandler Popup.Gravou, AddressOf AtualizaEscaloes
            Popup.PopulateForm(Escalao, Me._EscalaoIGEFEAtual)
            Popup.ShowDialog()
        End If
    End Sub

    Private Sub pictAlerta_Click(sender As Object, e As EventArgs) Handles pictAlerta.Click
        MyMsg.W(Me.GetErroHorasUtilizar())
    End Sub

    ''' <summary>
    ''' Pressing Enter in the hours box is the only way, besides changing an escalão, to refresh the
    ''' hours-left box.
    ''' </summary>
    Private Sub TxtHoras_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtHoras.EnterKeyDown
        Me.CheckHorasPorUtilizar()
    End Sub

    ''' <summary>
    ''' If any escalão is numbered below _EscalaoIGEFEAtual, this disables the main fields and hides
    ''' the attachment delete button. Example: current 4 with escalões "2" and "5" locks the form
    ''' because of "2". Observações, hours left and the escalão grid stay editable, and nothing here
    ''' re-enables the controls.
    ''' </summary>
    Private Sub CheckBloqueioIGEFE()

        ' 0 means no current IGEFE escalão was given, so nothing is locked.
        If Me._EscalaoIGEFEAtual = 0 Then
            Exit Sub
        End If

        Dim Bloqueia As Boolean = False

        If Not Me._Accao Is Nothing Then
            If Not Me._Accao._ListaEscaloes Is Nothing Then
                For Each Esc In Me._Accao._ListaEscaloes
                    If IsNumeric(Esc._Escalao) AndAlso CInt(Esc._Escalao) < Me._EscalaoIGEFEAtual Then
                        Bloqueia = True
                        Exit For
                    End If
                Next
            End If
        End If

        If Bloqueia Then
            Me.CmbAnoLectivo.Enabled = False
            Me.txtInstituicao.Enabled = False
            Me.txtFormacao.Enabled = False
            Me.msktxtDataInicio.Enabled = False
            Me.msktxtDataTermo.Enabled = False
            Me.txtClassificacao.Enabled = False
            Me.TxtHoras.Enabled = False
            Me.TxtCreditos.Enabled = False
            Me.chkArtigo8.Enabled = False
            Me.chkArtigo9.Enabled = False
            Me.btApagarAnexo.Visible = False
            Me.txtAnexo.Enabled = False
        End If

    End Sub

#End Region

End Class
