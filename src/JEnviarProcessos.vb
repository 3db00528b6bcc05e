' A form that sends selected staff records to another school. The grid is filled from the staff
' service, and a school is looked up through the API in a progress-bar task. The chosen school is
' kept in _DtoEscolaEnvio, and sending then runs as a second progress-bar task that packs, uploads
' and records each person in turn. The background tasks and their completion callbacks share state
' only through fields: _ErroBarraProgresso, _LResultEscolas and _LResultEnvio. The EnviouProcessos
' event is raised when the form closes, but only if a send reached its completion callback.
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports InovarServices.Pessoal
Imports System.ComponentModel
Imports InovarServices
Imports InovarMais.Core.Extensions

Public Class JEnviarProcessos

    Dim ServicoPessoal As New PessoalService
    Dim sTransf As New TransferenciaDePessoal
    ''' <summary>
    ''' Stays True while PopulateForm loads, so the checkbox click handlers skip reloading the grid
    ''' during that time.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' The background task writes this error text and the Terminou callback reads it. It is reset
    ''' before each search or send, so an old error is not shown again.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    Dim _LResultEscolas As New List(Of TransferenciaDePessoal.DtoEscolaDestino)
    ''' <summary>
    ''' Set only by EncontrouEscolas, after the own-school check. ExportaIdentificacoes takes the
    ''' destination address from it.
    ''' </summary>
    Dim _DtoEscolaEnvio As TransferenciaDePessoal.DtoEscolaDestino = Nothing
    Dim _LogUser As String = ""
    Dim PBar As TaskBarEx.FrmProgressBar
    Dim _ListaPessoalEnviar As New List(Of DALDTOs.DTOListaPessoal)
    Dim _CaminhoFicheiroTMP As String = ""
    Dim _LResultEnvio As New List(Of String)
    Dim _EnviouIformacao As Boolean = False
    Dim _CodMISI As String = ""
    Dim _EscolaMISI As String = ""
    Dim _UtilizInovar As Boolean = False

    ''' <summary>
    ''' Rebuilds the grid and _ListaP from the service. The Inativos value is inverted before it is
    ''' passed on, so False asks for the active list.
    ''' </summary>
    Private Sub PreencheFuncionariosParaExportacao(Inativos As Boolean)

        DGListaProfessores.Clear()
        _ListaP.Clear()

        Dim TipoPessoal As Integer = 0

        ' Select Case True takes the first checked box. chkPD gives 1, chkPND gives 2, and neither
        ' gives 0.
        Select Case True
            Case chkPD.Checked
                TipoPessoal = 1
            Case chkPND.Checked
                TipoPessoal = 2
        End Select

        If chkPD.Checked Then
            _ListaP = ServicoPessoal.DaListaPessoal(Not Inativos, TipoPessoal)
        ElseIf chkPND.Checked Then
            _ListaP = ServicoPessoal.DaListaPessoal(Not Inativos, TipoPessoal)
        Else
            _ListaP = ServicoPessoal.DaListaPessoal(Not Inativos, TipoPessoal)
        End If

        For Each DtoPess In _ListaP
            ' The two trailing False values leave the export and documents checkboxes unticked.
            ' The DTO is kept in Tag so btOk_Click can read it back.
            DGListaProfessores.Rows.Add(DtoPess.NumProcesso, DtoPess.Nome, DtoPess.Docente, False, False)
            DGListaProfessores.LastRow.Tag = DtoPess
        Next

        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor
        ' Inicio is set before the grid load and cleared after it, which keeps the click handlers
        ' inactive while the form starts.
        Inicio = True
        _LogUser = UserHelper.LogUtilizadorIP
        _CodMISI = UserHelper.EscolaCodigoEscolaMISI
        _EscolaMISI = UserHelper.EscolaNomeEscola
        _UtilizInovar = UserHelper.TipoUtilizadorProgramaInovar

        Me.chkInativo.Visible = True
        PreencheFuncionariosParaExportacao(False)

        Inicio = False

        Me.Cursor = Cursors.Default

    End Sub

#Region "Pesquisa escolas"

    Private Sub PesquisaEscola()

        ' No search runs when both boxes are empty. Otherwise the staff panel is hidden until
        ' EncontrouEscolas accepts a school again.
        If txtCodigoMISI.Text = "" AndAlso txtEscolaMISI.Text = "" Then
            'Não faz nada
        Else
            pnlFuncionarios.Visible = False
            _ErroBarraProgresso = ""
            _LResultEscolas.Clear()

            ' The progress-bar key includes the logged user string. The Terminou callback is
            ' registered before RunTask so the completion step is wired when the task ends.
            PBar = New TaskBarEx.FrmProgressBar("PESQUISA_ESCOLAS_" & _LogUser, True)
            PBar.SetTitle("Pesquisa de escolas")

            PBar.Terminou(New System.Action(AddressOf TerminouProcuraEscolas))

            Try
                PBar.RunTask(New System.Action(AddressOf ProcurarEscolas))
            Catch ex As Exception
                _ErroBarraProgresso = ex.ToString
            End Try

        End If

    End Sub

    Private Sub ProcurarEscolas()

        If PBar IsNot Nothing Then
            ' The range is 1 to 3. Step 2 is reported before the API call and step 3 after it
            ' returns.
            PBar.SetMinMaxProgressBar(1, 3)
        End If

        If PBar IsNot Nothing Then
            PBar.ReportProgress(2, "", "A abrir ligação")
        End If

        Try
            Dim res = InovarServices.ApiService.GetEscolasParaTransferencia(Trim(txtCodigoMISI.Text), Trim(txtEscolaMISI.Text))

            If PBar IsNot Nothing Then
                PBar.ReportProgress(3, "", "A procurar escolas")
            End If

            ' Item1 False means the call failed, and Item2.Message holds the reason. For users of
            ' the Inovar program, a non-empty message is also kept on success; the results are
            ' still added.
            If res.Item1 = False Then
                _ErroBarraProgresso = res.Item2.Message
            Else

                If _UtilizInovar AndAlso Trim(res.Item2.Message) <> "" Then
                    _ErroBarraProgresso = res.Item2.Message
                End If

                For Each it In res.Item2.Data
                    _LResultEscolas.Add(New TransferenciaDePessoal.DtoEscolaDestino(0, it.CodMISI, it.SchoolName, it.URL))
                Next

            End If

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub TerminouProcuraEscolas()

        ' An error popup is shown first. The method stops only if no school was collected, so
        ' schools found alongside a warning can still be used.
        If _ErroBarraProgresso <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            If _LResultEscolas.Count = 0 Then
                Exit Sub
            End If
        End If

        ' A single match is accepted directly. Otherwise JEscolasEnvio lists the matches and calls
        ' EncontrouEscolas through its EscolheuEscola event.
        If _LResultEscolas.Count = 1 Then

            EncontrouEscolas(_LResultEscolas(0))

        Else

            Dim PEscolas As New JEscolasEnvio
            AddHandler PEscolas.EscolheuEscola, AddressOf EncontrouEscolas
            PEscolas.PopulateForm(_LResultEscolas)
            PEscolas.ShowDialog()

        End If

    End Sub

    Private Sub EncontrouEscolas(dto As TransferenciaDePessoal.DtoEscolaDestino)

        ' The code is compared with the session's own school code. Choosing it leaves
        ' _DtoEscolaEnvio and the panel unchanged.
        If dto._CodigoEscolaMISI = UserHelper.EscolaCodigoEscolaMISI Then
            MyMsg.W("Não pode enviar processos para a própria escola")
            Exit Sub
        End If

        _DtoEscolaEnvio = dto

        ' The text boxes are overwritten with the chosen school, so the confirmation in btOk_Click
        ' names that school.
        txtCodigoMISI.Text = _DtoEscolaEnvio._CodigoEscolaMISI
        txtEscolaMISI.Text = _DtoEscolaEnvio._NomeEscolaMISI

        pnlFuncionarios.Visible = True

    End Sub

#End Region

    Private Sub chkPD_Click(sender As Object, e As EventArgs) Handles chkPD.Click

        If Not Inicio Then

            ' This keeps the two type filters exclusive. Unticking the checked box leaves neither
            ' ticked, which loads type 0.
            If chkPD.Checked Then
                Me.chkPND.Checked = False
            End If
            PreencheFuncionariosParaExportacao(chkInativo.Checked)

        End If

    End Sub

    Private Sub chkPND_Click(sender As Object, e As EventArgs) Handles chkPND.Click

        If Not Inicio Then

            If chkPND.Checked Then
                Me.chkPD.Checked = False
            End If
            PreencheFuncionariosParaExportacao(chkInativo.Checked)

        End If

    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click

        _ErroBarraProgresso = ""
        _ListaPessoalEnviar.Clear()
        _LResultEnvio.Clear()
        ' The GUID in "N" format (32 hex digits, no hyphens) gives each send its own folder under
        ' FICHEIROS_MISI, so concurrent sends do not share files.
        _CaminhoFicheiroTMP = Utils.GetPhysicalWebPath(Me) & "FICHEIROS_MISI\" & Guid.NewGuid().ToString("N")

        If Not My.Computer.FileSystem.DirectoryExists(_CaminhoFicheiroTMP) Then
            My.Computer.FileSystem.CreateDirectory(_CaminhoFicheiroTMP)
        End If

        For Each Linha As DataGridViewRow In DGListaProfessores.Rows

            ' Only rows whose export checkbox is ticked are sent. The documents checkbox is copied
            ' into _CampoExtra2, which becomes the flag passed to GeraFicheiro.
            If CBool(Linha.Cells(dgtExpImp.Name).Value) Then   'SELECIONADAS PARA EXPORTAÇÃO
                Dim PDExp As DALDTOs.DTOListaPessoal = Linha.Tag
                PDExp._CampoExtra2 = CBool(Linha.Cells(dgtChkDocumentos.Name).Value)
                _ListaPessoalEnviar.Add(PDExp)
            End If

        Next

        If _ListaPessoalEnviar.Count = 0 Then
            MyMsg.W("Não seleccionou nenhum Funcionário/Docente")
            Exit Sub
        End If

        ' AbreProgressEnvio runs only if the user answers yes. Cancelling leaves the empty
        ' temporary folder in place.
        MyMsg.YN("Enviar processo(s) assinalado(s) para a escola " & txtEscolaMISI.Text, New System.Action(AddressOf AbreProgressEnvio))

    End Sub

    Private Sub AbreProgressEnvio()

        PBar = New TaskBarEx.FrmProgressBar("ENVIO_PROCESSOS_" & _LogUser, True)
        PBar.SetTitle("Envio de processos")

        PBar.Terminou(New System.Action(AddressOf Exportou))

        Try
            PBar.RunTask(New System.Action(AddressOf ExportaIdentificacoes))
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub ExportaIdentificacoes()

        Dim LResultsTemp As New List(Of String)
        Dim TotalComputadores As Integer = _ListaPessoalEnviar.Count

        If PBar IsNot Nothing Then
            ' For N people the range is 1 to N+3. Step 2 is reported for opening the connection,
            ' and each person then takes steps 3 to N+2. For example, 4 people give a maximum of 7
            ' and reports 2, 3, 4, 5, 6.
            PBar.SetMinMaxProgressBar(1, TotalComputadores + 3)
        End If

        If PBar IsNot Nothing Then
            PBar.ReportProgress(2, "", "A abrir ligação")
        End If

        Dim CResult As Integer = 2
        Dim Ccount As Integer = 0
        For Each DtoPess In _ListaPessoalEnviar
            CResult += 1
            Ccount += 1
            If PBar IsNot Nothing Then
                PBar.ReportProgress(CResult, "", "A enviar " & DtoPess.Nome & " (" & Ccount & " de " & TotalComputadores & ")")
            End If

            Try
                ' The dictionary holds one entry, so each person gets a separate generated file,
                ' archive and upload.
                Dim ListaIDsproc As New Dictionary(Of Integer, Boolean)
                ListaIDsproc.Add(DtoPess.PK_Pessoal, DtoPess._CampoExtra2)

                Dim StrFicheiro As String = sTransf.GeraFicheiro(ListaIDsproc)

                Dim bfile As Byte() = File.ReadAllBytes(sTransf.CompactaFicheiro(StrFicheiro, _CaminhoFicheiroTMP))
                ' ExpInov.zip is removed once the bytes are in memory, so the next person starts
                ' with that name free.
                File.Delete(_CaminhoFicheiroTMP & "\ExpInov.zip")

                Dim ResultadoFinal = InovarServices.ApiService.EnviarProcesso(_DtoEscolaEnvio._EnderecoWebPessoal, _CodMISI, _EscolaMISI, DtoPess.Nome, Me.txtObservacoes.Text, bfile)

                ' The transfer is recorded locally only when the API reports success. Either way,
                ' the name and the returned message are added to the results.
                If ResultadoFinal.Item1 Then
                    sTransf.SaveTransferenciaPessoal(True, _DtoEscolaEnvio._CodigoEscolaMISI, _DtoEscolaEnvio._NomeEscolaMISI, DtoPess.PK_Pessoal, DtoPess.Nome, Me.txtObservacoes.Text, bfile, _LogUser)
                End If

                LResultsTemp.Add(" » " & DtoPess.Nome)
                LResultsTemp.Add(ResultadoFinal.Item2)

            Catch ex As Exception
                ' An exception for one person is stored with that name, and the loop goes on to
                ' the next person.
                LResultsTemp.Add(" » " & DtoPess.Nome)
                LResultsTemp.Add(ex.ToString)
            End Try

        Next

        ' This send's own folder is removed once every archive is read.
        Try
            Directory.Delete(_CaminhoFicheiroTMP, True)
        Catch ex As Exception
        End Try

        ' The results are assigned only after the loop. Exportou therefore always reads a complete
        ' list.
        _LResultEnvio = LResultsTemp

    End Sub

    Private Sub Exportou()

        ' An error from starting the task takes priority and skips the results popup.
        ' _EnviouIformacao stays False in that case, so closing the form raises no event.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        ' Each person adds two lines, a name and a message. They are joined with CRLF into one
        ' popup.
        If _LResultEnvio.Count > 0 Then
            Utils.OpenPopupErrosProgressBar(String.Join(vbCrLf, _LResultEnvio), "RESULTADO DA OPERAÇÃO")
            _EnviouIformacao = True
        Else
            MyMsg.W("Processo(s) enviado(s)")
            _EnviouIformacao = True
        End If

    End Sub

    Private Sub chkInativo_Click(sender As Object, e As EventArgs) Handles chkInativo.Click
        If Not Inicio Then
            PreencheFuncionariosParaExportacao(chkInativo.Checked)
        End If
    End Sub

    Private Sub txtCodigoMISI_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtCodigoMISI.EnterKeyDown
        PesquisaEscola()
    End Sub

    Private Sub txtEscolaMISI_EnterKeyDown(sender As Object, e As EventArgs) Handles txtEscolaMISI.EnterKeyDown
        PesquisaEscola()
    End Sub

    Public Event EnviouProcessos()

    Private Sub JEnviarProcessos_FormClosing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Listeners are told only once the form closes, not after each send.
        If _EnviouIformacao = True Then
            RaiseEvent EnviouProcessos()
        End If
    End Sub
    ''' <summary>
    ''' Holds the last list loaded from the service. The search box filters this list in memory
    ''' instead of querying again.
    ''' </summary>
    Private _ListaP As New List(Of DALDTOs.DTOListaPessoal)
    Private Sub txtPesquisarProcesso_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtPesquisarProcesso.EnterKeyDown

        ' An empty search reloads the full list with the current filters.
        If Trim(txtPesquisarProcesso.Text) = "" Then
            PreencheFuncionariosParaExportacao(chkInativo.Checked)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        DGListaProfessores.Clear()

        ' Both sides are uppercased and stripped of accents. A number matches only as the whole
        ' process number, while a name matches on any substring; for example, "JOSE" finds "José
        ' Silva".
        Dim Pesquisa As String = UCase(txtPesquisarProcesso.Text).StripAccents

        For Each DtoPess In _ListaP
            If CStr(DtoPess.NumProcesso) = Pesquisa OrElse UCase(DtoPess.Nome).StripAccents.Contains(Pesquisa) Then
               DGListaProfessores.Rows.Add(DtoPess.NumProcesso, DtoPess.Nome, DtoPess.Docente, False)
               DGListaProfessores.LastRow.Tag = DtoPess
            End If
        Next

        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        Me.Cursor = Cursors.Default

    End Sub

End Class
