Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports i9.Blazor.Gizmox

Partial Public Class TabCurriculo
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

#Region "Variaveis Locais"



    'DTO Principal

#End Region


    ''' <summary>
    ''' The delete button acts only when a record is loaded and holds a non-zero attachment key.
    ''' Otherwise the click does nothing and no confirmation is shown.
    ''' </summary>
    Private Sub btApagarAnexo_Click(sender As Object, e As System.EventArgs) Handles btApagarAnexo.Click

        If _dtoAtiv IsNot Nothing Then
            If _dtoAtiv._FKAnexoRegistoCriminal <> 0 Then
                Dim MyFF As New MyYesOrNoMessageBox With {
                    .TituloMensagem = "Anexo",
                    .ConteudoMensagem = "Apagar o Anexo?"
                }
                ' Deletion runs only from the Yes handler, never directly from the click.
                AddHandler MyFF.BotaoSimClicked, AddressOf ApagaDocumento
                MyFF.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The test here is on a key above 0, while the delete button tests for any non-zero key. Only
    ''' the download branch reaches the service.
    ''' </summary>
    Private Sub btVerAnexo_Click(sender As Object, e As System.EventArgs) Handles btVerAnexo.Click

        If _dtoAtiv IsNot Nothing AndAlso _dtoAtiv._FKAnexoRegistoCriminal > 0 Then
            ' Item2 becomes the download file name and Item3 the file content sent to the browser.
            Dim TPLRet As Tuple(Of Integer, String, Byte()) = sImagens.GetAnexoPessoalRegistoCriminal(_dtoAtiv._FKAnexoRegistoCriminal)

            ' Item1 = 0 means the service found no attachment for that ID.
            If TPLRet.Item1 = 0 Then
                MyMsg.W("Não existe anexo")
            Else
                ' The data-protection log entry is written only on the found branch and before the
                ' file is sent. The "no attachment" warning logs nothing.
                SaveRGPD()
                SendFile(TPLRet.Item3, TPLRet.Item2, InovarMais.Core.Shared.DownloadContentType.Attachment)
            End If
        Else
            ' With no attachment loaded, the view button opens the file dialog instead, so the
            ' same button both downloads and uploads.
            OpenFileDialog1.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' This runs only as the Yes handler from btApagarAnexo_Click, which has already checked that
    ''' _dtoAtiv exists and holds a non-zero key. The service receives the attachment key, the staff
    ''' key and the user's IP.
    ''' </summary>
    Private Sub ApagaDocumento()

        Me.Cursor = Cursors.WaitCursor

        sImagens.DeleteAnexoRegistoCriminal(_dtoAtiv._FKAnexoRegistoCriminal, FKPessoal, UserHelper.LogUtilizadorIP)

        ' Resetting to 0 makes the delete button do nothing and turns the view button back into
        ' upload.
        _dtoAtiv._FKAnexoRegistoCriminal = 0
        ' The label takes the delete button's colour, the same neutral colour PopulateForm uses
        ' for "Sem Anexo".
        lblAnexo.ForeColor = btApagarAnexo.ForeColor
        lblAnexo.Text = "Sem Anexo "
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The file is read from disk into bytes and saved together with the current attachment key, so
    ''' a record that already has an attachment passes that key along with the new content.
    ''' </summary>
    Private Sub SaveFileToDTO(IDDocumento As Integer, strFilePath As String, NomeF As String, Descricao As String)

        Me.Cursor = Cursors.WaitCursor
        Dim MyFicheiro As System.IO.FileStream
        Dim MyFicheiroInfo As System.IO.FileInfo
        Dim MyArrayDeFicheiro As Byte()
        Try
            MyFicheiro = New System.IO.FileStream(strFilePath, IO.FileMode.Open, IO.FileAccess.Read)
            MyFicheiroInfo = New System.IO.FileInfo(strFilePath)
            MyArrayDeFicheiro = New Byte((MyFicheiroInfo.Length)) {}

            Dim br As New System.IO.BinaryReader(MyFicheiro)
            ' The 5 MB check in OpenFileDialog1_FileOk keeps the file length far below the Integer
            ' range that ReadBytes takes.
            Dim rBytes As Byte() = br.ReadBytes(MyFicheiroInfo.Length)
            MyFicheiro.Close()

            Dim IDNovo As Integer = sImagens.SaveAnexoPessoalRegistoCriminal(_dtoAtiv._FKAnexoRegistoCriminal, FKPessoal, NomeF, rBytes, UserHelper.LogUtilizadorIP)
            ' Keep the ID returned by the service so that later view, delete and save calls refer
            ' to this attachment.
            _dtoAtiv._FKAnexoRegistoCriminal = IDNovo
            lblAnexo.ForeColor = Drawing.Color.Green
            lblAnexo.Text = "Com Anexo "
        Catch ex As Exception
            ' Any failure, in reading or in the service call, shows this single warning. The key
            ' and label stay unchanged because they are only set after the service returns.
            MyMsg.W("Erro ao guardar o documento.")
        Finally
            MyFicheiro = Nothing
            MyFicheiroInfo = Nothing
            MyArrayDeFicheiro = Nothing
            ' The Finally block restores the cursor on both the success path and the failure path.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in this order: size, then name, then emptiness. The first one that fails
    ''' shows its own message and returns before SaveFileToDTO reads anything.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try
            Dim MyDlg As OpenFileDialog = CType(sender, OpenFileDialog)

            Dim strFilePath As String = MyDlg.FileName
            ' The stored name is the posted file's original name, cut to its last path segment by
            ' Path.GetFileName. strFilePath is the path that is opened for reading.
            Dim strFileNome As String = System.IO.Path.GetFileName(CType(CObj(MyDlg.Files.Item(0)), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

            ' The size limit uses the posted length and rejects anything over 5 MB before the file
            ' is read.
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(5, MyDlg.Files.Item(0).ContentLength) = True Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 5MB")
                Exit Sub
            End If

            If strFilePath = "" Or strFileNome = "" Then
                MyMsg.W("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If
            'Verificar se é vazio
            Dim fi As IO.FileInfo

            fi = New System.IO.FileInfo(strFilePath)

            ' Empty files are rejected, so a stored attachment always has content.
            If (fi.Length = 0) Then
                MyMsg.W("Não é possivel adicionar ficheiros vazios.")
                Exit Sub
            End If
            ' The posted name is passed as both the stored name and the description, and 0 is
            ' passed as the document ID.
            SaveFileToDTO(0, strFilePath, strFileNome, strFileNome)

        Catch ex As Exception
            MyMsg.W("Erro ao anexar o documento.")
        End Try

    End Sub

    ''' <summary>
    ''' The index is first mapped to a grade by the general tables service. That grade is then
    ''' compared with _EscalaoAtualIGEFE, which PopulateForm sets only for teaching staff with a
    ''' numeric IGEFE grade.
    ''' </summary>
    Private Function CheckBloqueioIGEFE(Indice As String) As Boolean
        ' Without a loaded validation nothing is blocked.
        If _dtoIGEFE Is Nothing Then
            Return False
        Else
            Dim iEsc As Integer = New TabelasGeraisService().MapIndicesEscalao_AvalDesemp(Indice, 0)
            If iEsc > 0 Then
                ' A grade below the current validated grade counts as blocked, e.g. mapped grade 3
                ' against current 5 gives True. A mapped value of 0 means the index has no grade
                ' and never blocks. Falling through returns False.
                If iEsc < _EscalaoAtualIGEFE Then   Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' ApagaAccaoFormacao uses this to refuse deleting a training action tied to an already
    ''' validated grade. With a current grade of 5, "3" returns True, while "5", "7" or "abc" return
    ''' False, because the comparison is strict.
    ''' </summary>
    Private Function CheckBloqueioIGEFE_V2(Escalao As String) As Boolean
        If _dtoIGEFE Is Nothing Then
            Return False
        ElseIf Not IsNumeric(Escalao) Then
            Return False
        Else
            Dim iEsc As Integer = CInt(Escalao)
            If iEsc > 0 Then
                ' Same rule as CheckBloqueioIGEFE, but the grade is given directly. Non-numeric or
                ' zero grades are never blocked.
                If iEsc < _EscalaoAtualIGEFE Then   Return True
            End If
        End If

    End Function


    ''' <summary>
    ''' This delegate has the same empty parameter list as the ColocaBotaoGravarVermelho event that
    ''' RefreshCargos and RefreshAccoesFormacao raise.
    ''' </summary>
    Public Delegate Sub ColocaBotaoGravarVermelhoEventHandler()

#Region "Avaliação do desempenho e aulas observadas"
    ''' <summary>
    ''' The grid is cleared and rebuilt from the service on each call. A school year n is shown as
    ''' "n/n+1", and several mobilised grades are joined with "; ". Each row's Tag holds the DTO
    ''' that the double-click and remove handlers read back.
    ''' </summary>
    Private Sub FillDGAvaliacoes(ByVal IDFuncionario As Integer)
        DGAvaliacao.Clear()
        For Each a In SP2.GetPessoalAvaliacaoDesempenho(IDFuncionario)
            DGAvaliacao.Rows.Add(a._AnoLetivo & "/" & (a._AnoLetivo + 1), a._Avaliacao, a._AvaliacaoQuantitativa, a._DataAvaliacao.ToString("dd-MM-yyyy"),
                                 a._EscalaoAtual, String.Join("; ", a._MobilizaEscalao.Select(Function(m) m._EscalaoMobiliza)), a._PKPessoalAvalDesempenho)
            DGAvaliacao.LastRow.Tag = a
        Next
    End Sub

    ''' <summary>
    ''' This reads FKPessoal instead of taking a parameter, so FKPessoal must be set before the
    ''' call, as PopulateForm does.
    ''' </summary>
    Private Sub FillAulasObservadas()
        DGAulas.Clear()
        For Each a In SP2.GetPessoalAvaliacaoDesempAulasOBS(FKPessoal)
            AdicionaAula(a)
        Next
    End Sub

    ''' <summary>
    ''' The Tag keeps the DTO so that DGAulas_CellDoubleClick and CmdRemoverAula_Click can reopen or
    ''' delete the lesson.
    ''' </summary>
    Private Sub AdicionaAula(a As DTOPessoalAvalDesempAulasObs)
        DGAulas.Rows.Add(a._DataObservacao.ToString("dd-MM-yyyy"), a._EscalaoObservacao, a._DispensadoObservacao, a._MobilizaEscalaoObservacao,
                         a._OutrasObservacoes, a._PKPessoalAulaOBS)
        DGAulas.LastRow.Tag = a
    End Sub

    ''' <summary>Observed lessons are a teacher's; the posts and training dialogs are told the category.</summary>
    Private Sub MostraEscondeMenus(ByVal Docente As Boolean)
        ' This must run before DefineAcesso, which only narrows visibility. A lesson button hidden
        ' here for non-teaching staff therefore stays hidden whatever the profile allows.
        PessoalDocente = Docente
        DGAulas.Visible = Docente
        CmdAdicionarAula.Visible = Docente
        CmdRemoverAula.Visible = Docente
    End Sub

    ''' <summary>The profile's rights on this tab: adding and removing follow them; a read-only profile disables the tab.</summary>
    Private Sub DefineAcesso()
        ' Users of these program-wide types and municipal portal users skip the profile check, so
        ' every button keeps the visibility set earlier.
        If UserHelper.TipoUtilizadorProgramaInovar OrElse UserHelper.PortalMunicipio Then Exit Sub
        ' The profile is matched on Grupo "Pessoal" and NomeDescritivo "Currículo". With no match,
        ' or with full access, nothing is restricted.
        _confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
        If _confp Is Nothing OrElse _confp.AcessoTotal Then Exit Sub
        ' Each button's visibility is combined with its current value using AND, so a right can
        ' hide a button but never reveal one that is already hidden.
        For Each b In {CmdAdicionarCargo, CmdAdicionarAccaoFormacao, CmdAdicionarAvaliacao, CmdAdicionarAula}
            b.Visible = b.Visible AndAlso _confp.PCriar
        Next
        For Each b In {CmdRemoverCargo, CmdRemoverAccaoFormacao, CmdRemoverAvaliacao, CmdRemoverAula, btApagarAnexo}
            b.Visible = b.Visible AndAlso _confp.PApagar
        Next
        ' Disabling the whole control also locks the grids and the criminal-record fields, not
        ' only the buttons.
        If _confp.SoLeitura Then Me.Enabled = False
    End Sub

    ''' <summary>
    ''' This toggles the 13 listed editing controls as a group. The view-attachment button and the
    ''' grids are not in the list, so they keep their state.
    ''' </summary>
    Public Sub SetEnabledTo(ByVal state As Boolean)
        For Each c As Control In {CmdAdicionarCargo, CmdRemoverCargo, CmdAdicionarAccaoFormacao, CmdRemoverAccaoFormacao, CmdAdicionarAvaliacao,
                                  CmdRemoverAvaliacao, CmdAdicionarAula, CmdRemoverAula, btApagarAnexo, btMigrarCargos, txtDescricao, TxtDataEmissao, TxtDataValidade}
            c.Enabled = state
        Next
    End Sub

    ''' <summary>Viewing the criminal record is logged for data protection.</summary>
    Private Sub SaveRGPD()
        ' The log records the viewed staff member, this screen, the "Registo criminal" data
        ' category, and the caller's IP and user identity.
        Dim entidades = RGPD_Helper.GetEntidadeConsultada({FKPessoal}.ToList())
        RGPD_Helper.SaveRGPDLog(RGPD_Helper.BuildLog(UserHelper.GetCallerIp(Me.Context), "Pessoal-Currículo", entidades, {"Registo criminal"}.ToList(),
                                                     UserHelper.TipoUtilizadorProgramaNome, UserHelper.TipoIDUtilizadorProgramaPKUtilizador,
                                                     UserHelper.TipoIDUtilizadorProgramaPKPessoal))
    End Sub

    ''' <summary>
    ''' Adding and editing open the same dialog. Its AvaliacaoAdicionada event leads to
    ''' RefreshAvaliacao, which writes to the service at once, unlike cargos and training actions,
    ''' which wait for GuardarCargo and GuardaAccaoFormacao.
    ''' </summary>
    Private Sub AbreAvaliacao(a As DTOPessoalAvalDesempenho, Editado As Boolean)
        Dim j As New JAvalDesempenho
        AddHandler j.AvaliacaoAdicionada, AddressOf RefreshAvaliacao
        j.PopulateForm(a, Editado, FKPessoal, _Docente)
        j.ShowDialog()
    End Sub

    Private Sub CmdAdicionarAvaliacao_Click(sender As Object, e As EventArgs) Handles CmdAdicionarAvaliacao.Click
        ' A fresh DTO with Editado False tells the dialog that this is a new evaluation.
        AbreAvaliacao(New DTOPessoalAvalDesempenho, False)
    End Sub

    Private Sub DGAvaliacao_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAvaliacao.CellDoubleClick
        ' A negative row index is a header click and is ignored.
        If e.RowIndex >= 0 Then AbreAvaliacao(CType(DGAvaliacao.Rows(e.RowIndex).Tag, DTOPessoalAvalDesempenho), True)
    End Sub

    ''' <summary>An evaluation added or changed in the dialog is saved at once and the grid read again.</summary>
    Private Sub RefreshAvaliacao(a As DTOPessoalAvalDesempenho, Editado As Boolean)
        SP2.GravaPessoalAvaliacaoDesempenho(FKPessoal, a)
        FillDGAvaliacoes(FKPessoal)
    End Sub

    Private Sub CmdRemoverAvaliacao_Click(sender As Object, e As EventArgs) Handles CmdRemoverAvaliacao.Click
        ' Without a selected row, no confirmation is shown.
        If DGAvaliacao.CurrentRow Is Nothing Then Exit Sub
        Dim f As New MyYesOrNoMessageBox With {.TituloMensagem = "Eliminar Avaliação", .ConteudoMensagem = "Eliminar a avaliação selecionada?"}
        AddHandler f.BotaoSimClicked, Sub()
                                          ' The deleted evaluation is whichever row is current
                                          ' when Yes is clicked. The grid is then reloaded from
                                          ' the service instead of having the row removed.
                                          SP2.ApagaPessoalAvaliacaoDesempenho(CType(DGAvaliacao.CurrentRow.Tag, DTOPessoalAvalDesempenho)._PKPessoalAvalDesempenho)
                                          FillDGAvaliacoes(FKPessoal)
                                      End Sub
        f.ShowDialog()
    End Sub

    Private Sub AbreAula(a As DTOPessoalAvalDesempAulasObs, Editado As Boolean)
        Dim j As New JAulasObservadas
        AddHandler j.AulaAdicionada, AddressOf RefreshAula
        ' The lesson dialog also receives the validated grade, which is 0 for non-teaching staff
        ' or when IGEFE gave no number.
        j.PopulateForm(a, Editado, FKPessoal, _EscalaoAtualIGEFE, _Docente)
        j.ShowDialog()
    End Sub

    Private Sub CmdAdicionarAula_Click(sender As Object, e As EventArgs) Handles CmdAdicionarAula.Click
        AbreAula(New DTOPessoalAvalDesempAulasObs, False)
    End Sub

    Private Sub DGAulas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAulas.CellDoubleClick
        If e.RowIndex >= 0 Then AbreAula(CType(DGAulas.Rows(e.RowIndex).Tag, DTOPessoalAvalDesempAulasObs), True)
    End Sub

    ''' <summary>An observed lesson added or changed in the dialog is saved at once (with its document) and the grid read again.</summary>
    Private Sub RefreshAula(a As DTOPessoalAvalDesempAulasObs, Editado As Boolean)
        SP2.GravaPessoalAvaliacaoDesempAulasOBS(FKPessoal, a)
        FillAulasObservadas()
    End Sub

    Private Sub CmdRemoverAula_Click(sender As Object, e As EventArgs) Handles CmdRemoverAula.Click
        If DGAulas.CurrentRow Is Nothing Then Exit Sub
        Dim f As New MyYesOrNoMessageBox With {.TituloMensagem = "Eliminar Aula Observada", .ConteudoMensagem = "Eliminar a aula observada selecionada?"}
        AddHandler f.BotaoSimClicked, Sub()
                                          ' As with evaluations, the current row at the moment Yes
                                          ' is clicked is deleted in the service, and the grid is
                                          ' then rebuilt.
                                          SP2.ApagaPessoalAvaliacaoDesempAulasOBS(CType(DGAulas.CurrentRow.Tag, DTOPessoalAvalDesempAulasObs)._PKPessoalAulaOBS)
                                          FillAulasObservadas()
                                      End Sub
        f.ShowDialog()
    End Sub
#End Region

#Region "Editar cargos e ações de formação"
    ''' <summary>
    ''' Novo is False here, so the saved cargo comes back through RefreshCargos. Because its PK is
    ''' non-zero or it carries the edit flag, RefreshCargos overwrites the grid's current row
    ''' instead of appending.
    ''' </summary>
    Private Sub DGCargos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGCargos.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim c = CType(DGCargos.Rows(e.RowIndex).Tag, DTOPessoalCargos)
        Dim j As New JCargo With {.Docente = PessoalDocente, .Cargo = c, .Novo = False}
        AddHandler j.CargoGuardado, AddressOf RefreshCargos
        j.PopulateForm()
        j.ShowDialog()
    End Sub

    Private Sub DGAccoesFormacao_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAccoesFormacao.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' An existing action opens with the validated grade, and its changes return through
        ' RefreshAccoesFormacao, which updates the row in place.
        Dim j As New JAccaoFormacao With {.Docente = PessoalDocente, .fkPessoal = FKPessoal, .Accao = CType(DGAccoesFormacao.Rows(e.RowIndex).Tag, DTOPessoalAccaoFormacao), ._EditadoAntesGuardado = True}
        AddHandler j.AccaoFormacaoAdicionada, AddressOf RefreshAccoesFormacao
        j.PopulateForm(_EscalaoAtualIGEFE)
        j.ShowDialog()
    End Sub

    ''' <summary>A click on the attachments column downloads the training action's document.</summary>
    Private Sub DGAccoesFormacao_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAccoesFormacao.CellContentClick
        ' Only clicks in the attachments column react. Header clicks and clicks in other columns
        ' are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgtAnexosAccao.Index Then Exit Sub
        Dim a = CType(DGAccoesFormacao.Rows(e.RowIndex).Tag, DTOPessoalAccaoFormacao)
        ' Only the first attachment that has content is sent. If none has content, the click does
        ' nothing.
        Dim d = a.Anexos_AccaoFormacao.FirstOrDefault(Function(x) x.Documento_Anexo IsNot Nothing)
        If d IsNot Nothing Then SendFile(d.Documento_Anexo, d.Nome_Ficheiro, InovarMais.Core.Shared.DownloadContentType.Attachment)
    End Sub

    ''' <summary>
    ''' The migration dialog gets the session's active school year. When it reports saved data,
    ''' FillDGCargos rebuilds every cargo row from the service.
    ''' </summary>
    Private Sub btMigrarCargos_Click(sender As Object, e As EventArgs) Handles btMigrarCargos.Click
        Dim j As New JMigrarCargos
        AddHandler j.GravouDados, Sub() FillDGCargos(FKPessoal)
        j.PopulateForm(FKPessoal, UserHelper.AnoLetivoAtivoNaSessao)
        j.ShowDialog()
    End Sub
#End Region


End Class
