' Lets the user tick staff records in one grid, either to export them into a downloadable zip or
' to import them from a previously exported file. PopulateFormParaExportacao or
' PopulateFormParaImportacao must run first: each sets the mode flag _AbrirParaExportacao and
' fills DGListaProfessores, tagging every row with its DTO. btOk_Click gathers the ticked rows'
' tags and starts an async worker (ExportaIdentificacoes or ImportaIdentificacoes). Its completion
' callback (Exportou or Importou) reads the shared result and error fields the worker left behind.
' Inicio stays True while the grid is filled so the checkbox handlers do nothing during setup.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Shared
Imports i9.Utilizadores

Public Class JEscolherFuncionariosExp
    Inherits InovarMais.Core.Web.FormBase
    Private ServicoPessoal As New PessoalService
    Private sExp As New TransferenciaDePessoal
    ''' <summary>
    ''' While True, the click and checked-changed handlers skip reloading or re-ticking rows.
    ''' </summary>
    Private Inicio As Boolean = True
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Keys are the PK_Pessoal of ticked rows and every value is False; the whole dictionary is
    ''' handed to GeraFicheiro.
    ''' </summary>
    Private _ListaPKs As New Dictionary(Of Integer, Boolean)
    Private _ListaPessoalImportar As New List(Of TransferenciaDePessoal.RegistoPessoal)
    ''' <summary>
    ''' Set per export to a new folder named by a GUID in "N" format (32 hex digits, no hyphens), so
    ''' concurrent exports do not share files; Exportou removes it after sending.
    ''' </summary>
    Private _CaminhoFicheiroTMP As String = ""
    Public Sub New()
        ' Esta chamada é requerida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitForm.

    End Sub
    Private _ResultExp As String = ""
    Private _ResultImp As New List(Of String)
    Private _AbrirParaExportacao As Boolean = True
    ''' <summary>
    ''' Captured only in import mode and passed to GuardaFicheiro.
    ''' </summary>
    Private _LogUtilizadorIP As String = "" 'obtido no abrir

    Private Sub PreencheFuncionariosParaExportacao(Inativos As Boolean)
        UiExtensions.Clear(DGListaProfessores)

        Dim TipoDocBtn As Integer = 0

        'ver qual o icon selected
        Dim Query As New List(Of DTOListaPessoal)
        ' Select Case True takes the first matching case: chkPD gives 1, chkPND gives 2, neither
        ' gives 0, and chkPD wins if both were ticked.
        Select Case True
            Case chkPD.Checked
                TipoDocBtn = 1
            Case chkPND.Checked
                TipoDocBtn = 2
        End Select

        ' All three branches make the same call; the selected checkbox only matters through
        ' TipoDocBtn.
        If chkPD.Checked Then
            Query = ServicoPessoal.DaListaPessoal(Not Inativos, TipoDocBtn)
        ElseIf chkPND.Checked Then
            Query = ServicoPessoal.DaListaPessoal(Not Inativos, TipoDocBtn)
        Else
            Query = ServicoPessoal.DaListaPessoal(Not Inativos, TipoDocBtn)
        End If

        For Each linha In Query
            ' The fourth column is the tick cell and starts unticked for export; the row Tag keeps
            ' the DTO that btOk_Click reads back.
            DGListaProfessores.Rows.Add(linha.NumProcesso, linha.Nome, linha.Docente, False)
            UiExtensions.LastRow(DGListaProfessores).Tag = linha
        Next
        ' Sorting happens after all rows exist, and each Tag moves with its row.
        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)
    End Sub


    Private Sub PreencheFuncionariosParaImportacao(ByVal CaminhoFicheiro As String)
        UiExtensions.Clear(DGListaProfessores)
        'Obter Documento Identificação
        Dim CaminhoFicheiroDest As String = Utils.GetPhysicalWebPath(Me) & "FICHEIROS_MISI"
        ' Unpacks the chosen file into the FICHEIROS_MISI folder and returns one DTO per record
        ' found.
        Dim ListaImportar As List(Of DTOListaPessoalImportacaoInovar) = sExp.DescompactaFicheiro(CaminhoFicheiro, CaminhoFicheiroDest)
        For Each linha In ListaImportar
            ' In import mode every row starts ticked.
            DGListaProfessores.Rows.Add(linha._DocIdentificacao, linha._Nome, linha._Docente, True)
            UiExtensions.LastRow(DGListaProfessores).Tag = linha
        Next
        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        Try
            ' Removes the unpacked working file; a failed delete is ignored so the grid stays
            ' usable.
            System.IO.File.Delete(CaminhoFicheiroDest & "\ExpInov.sr")
        Catch ex As Exception
        End Try
    End Sub

    Public Sub PopulateFormParaExportacao()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        chkInativo.Visible = True
        _AbrirParaExportacao = True
        PreencheFuncionariosParaExportacao(False)
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateFormParaImportacao(CaminhoFicheiro As String)
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        _AbrirParaExportacao = False
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        Me.Text = "SELECIONAR IDENTIFICAÇÕES PARA IMPORTAR"
        chkInativo.Visible = False
        chkPD.Visible = False
        chkPND.Visible = False
        dgtNumeroProcesso.HeaderText = "Doc. Ident."
        dgtExpImp.HeaderText = "Imp."
        ToolTip1.SetToolTip(btOk, "Importar Registos")
        PreencheFuncionariosParaImportacao(CaminhoFicheiro)
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Checking chkPD unticks chkPND so at most one filter is active; unticking both reloads with
    ''' TipoDocBtn 0.
    ''' </summary>
    Private Sub chkPD_Click(sender As Object, e As EventArgs) Handles chkPD.Click
        If Not Inicio Then
            If chkPD.Checked Then chkPND.Checked = False
            PreencheFuncionariosParaExportacao(chkInativo.Checked)
        End If

    End Sub

    Private Sub chkPND_Click(sender As Object, e As EventArgs) Handles chkPND.Click
        If Not Inicio Then
            If chkPND.Checked Then chkPD.Checked = False
            PreencheFuncionariosParaExportacao(chkInativo.Checked)
        End If
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        _ResultExp = ""
        If _AbrirParaExportacao Then
            _ListaPKs.Clear()
            ' Built before the selection check, so each press of OK gets a fresh folder.
            Me._CaminhoFicheiroTMP = Utils.GetPhysicalWebPath(Me) & "FICHEIROS_MISI\" & System.Guid.NewGuid().ToString("N")
            If Not My.Computer.FileSystem.DirectoryExists(_CaminhoFicheiroTMP) Then
                My.Computer.FileSystem.CreateDirectory(_CaminhoFicheiroTMP)
            End If
            For Each linha As DataGridViewRow In DGListaProfessores.Rows
                If CBool(linha.Cells(dgtExpImp.Name).Value) Then
                    Dim objTag As DTOListaPessoal = CType(linha.Tag, DTOListaPessoal)
                    _ListaPKs.Add(objTag.PK_Pessoal, False)
                End If
            Next
            If _ListaPKs.Count = 0 Then
                Utils.MostraMessageBox("Exportação", "Não seleccionou nenhum Funcionário/Docente")
                Exit Sub
            End If
            _ErroBarraProgresso = ""
            ' Exportou runs once the worker calls SetAsyncTaskAsFinished.
            Me.StartAsyncTask(AddressOf ExportaIdentificacoes, AddressOf Exportou, 300, "", Nothing)
        Else
            _ListaPessoalImportar.Clear()
            Dim Msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Importação", .ConteudoMensagem = "Importar Funcionários/Docentes seleccionados ?"}
            ' StartImport runs only if the user answers Yes; the list was cleared just above so
            ' earlier selections are not repeated.
            AddHandler Msg.BotaoSimClicked, AddressOf StartImport
            Msg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Tags are read as DTOListaPessoalImportacaoInovar, so this relies on the grid having been
    ''' filled in import mode.
    ''' </summary>
    Private Sub StartImport()
        For Each linha As DataGridViewRow In DGListaProfessores.Rows
            If CBool(linha.Cells(dgtExpImp.Name).Value) Then
                Dim objTag As DTOListaPessoalImportacaoInovar = CType(linha.Tag, DTOListaPessoalImportacaoInovar)
                _ListaPessoalImportar.Add(objTag._ImportarRegisto)
            End If
        Next
        If _ListaPessoalImportar.Count = 0 Then
            Utils.MostraMessageBox("Exportação", "Não seleccionou nenhum Funcionário/Docente")
            Exit Sub
        End If
        _ErroBarraProgresso = ""
        Me.StartAsyncTask(AddressOf ImportaIdentificacoes, AddressOf Importou, 300, "", Nothing)
    End Sub

    ''' <summary>
    ''' Runs as the async worker: exceptions are stored in _ErroBarraProgresso for Exportou, and
    ''' Finally always signals completion so the callback runs even on failure.
    ''' </summary>
    Private Sub ExportaIdentificacoes()
        Try
            Dim CaminhoFicheiro As String = sExp.GeraFicheiro(_ListaPKs)
            ' A blank path leaves _ResultExp empty, which Exportou reports as a generation error.
            If Trim(CaminhoFicheiro) <> "" Then
                _ResultExp = sExp.CompactaFicheiro(CaminhoFicheiro, _CaminhoFicheiroTMP)
            End If
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub Exportou()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ResultExp <> "" Then
                ' Sends ExpInov.zip from the per-export folder, then deletes the file and the
                ' folder; cleanup failures are ignored because the download has already been sent.
                Me.SendFile(Me._CaminhoFicheiroTMP & "\ExpInov.zip", "ExpInov.zip", DownloadContentType._Application)
                Try
                    System.IO.File.Delete(Me._CaminhoFicheiroTMP & "\ExpInov.zip")
                    System.IO.Directory.Delete(Me._CaminhoFicheiroTMP)
                Catch ex As Exception
                End Try
            Else
                Utils.MostraMessageBox("Exportação", "Erro ao Gerar Ficheiro")
            End If
        End If
    End Sub

    Private Sub ImportaIdentificacoes()
        Try
            _ResultImp.Clear()
            ' Replaces the list with the service's result lines, which Importou shows; any
            ' exception goes to _ErroBarraProgresso instead.
            _ResultImp = sExp.GuardaFicheiro(_ListaPessoalImportar, 0, _LogUtilizadorIP, 0, True)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub Importou()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            ' Shows one result line per entry, joined with newlines.
            Utils.OpenPopupErrosProgressBar(String.Join(vbNewLine, _ResultImp), "RESULTADO DA IMPORTAÇÃO")
        End If
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Not Inicio Then
            For Each linha As DataGridViewRow In DGListaProfessores.Rows
                ' Cells(3) is the tick column in both modes, so this selects or clears every row.
                linha.Cells(3).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub chkInativo_Click(sender As Object, e As EventArgs) Handles chkInativo.Click
        ' Reloads the export list with the current document-type filter; the checkbox is hidden in
        ' import mode.
        If Not Inicio Then PreencheFuncionariosParaExportacao(chkInativo.Checked)
    End Sub
End Class
