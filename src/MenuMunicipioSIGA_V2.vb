' Lists the staff of the active civil year and lets the user tick them for one of two jobs:
' building three Excel workbooks, zipping them and downloading the zip, or finding their absences
' up to an end date and sending the ticked ones to the SIGA municipal web API. For the export,
' btListagemFunc_Click gathers the selection and starts GeraFicheirosMunicipio as a background
' task. When it finishes, TerminouMunicipios zips, sends and deletes the files. For absences,
' PesquisaFaltas fills DGFaltas and btEnviarFaltas_Click copies the ticked rows. After
' confirmation, EnviaFaltasAte runs SendFicheiroFaltas under a progress bar, and TerminouEnvio
' then logs the result and refreshes the grids. The private fields carry state from each click
' handler through the background work to its finish callback, and PopulateForm must run first to
' set the end date and load the grids.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms

Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data

Imports System.IO
Imports System.Drawing

Imports InovarServices


''' <summary>
''' Exportação de funcionários
''' </summary>
Public Class MenuMunicipioSIGA_V2
    Inherits InovarMais.Core.Web.UserControlBase


    ''' <summary>
    ''' Service behind every data read, flag update and log save in this control.
    ''' </summary>
    Private sMun As New PessoalMunicipiosService
    ''' <summary>
    ''' Filled by PreencheFuncionarios; each staff grid row's Tag holds one of these same objects.
    ''' </summary>
    Private _LFunc As New List(Of DTOListaPessoal)
    ''' <summary>
    ''' Error text gathered by background work; both finish callbacks treat an empty or
    ''' whitespace-only value as success.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Folder and zip name for the export, taken from the school name with spaces turned into
    ''' underscores.
    ''' </summary>
    Private _NomeEscola As String = ""
    Private _PathRoot As String = ""

    'Exportação Funcionários
    Private _LPK As New List(Of Integer)
    ''' <summary>
    ''' Keyed by PK_Pessoal for every listed row, ticked or not, so the service receives the full
    ''' state of the export flag.
    ''' </summary>
    Private _DictExp As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Year captured on the UI thread before the task starts, so GeraFicheirosMunicipio does not
    ''' read the session.
    ''' </summary>
    Private _AnoCivilExp As Integer = 0

    'Faltas
    Private _DTFaltas As New DataTable
    ''' <summary>
    ''' Becomes True only once a token is obtained, and is reset by any exception while sending a
    ''' single absence.
    ''' </summary>
    Private _EnvioFaltasSucesso As Boolean = False
    Private _LogUtilizadorIP As String = ""

    ''' <summary>
    ''' The SIGA connection values are set in EnviaFaltasAte before the progress bar task runs and
    ''' are read by SendFicheiroFaltas and its two helper functions.
    ''' </summary>
    Private _CodigoEscolaMISI As String = ""
    Private _BaseUrlSiga As String = ""
    Private _LoginSiga As String = ""
    Private _PasswSiga As String = ""

    'Faltas apagadas
    Private _LFKFaltaFunc As New List(Of Integer)

    ''' <summary>
    ''' Keys returned by SendAnexosPosteriores; TerminouEnvio stores them against the log entry.
    ''' </summary>
    Private _LFKFaltaFuncAnexosPosteriores As New List(Of Integer)

    ''' <summary>
    ''' Progress form for the absence send; SendFicheiroFaltas checks it for Nothing before each
    ''' report.
    ''' </summary>
    Private PBar As TaskBarEx.FrmProgressBar = Nothing

    ''' <summary>
    ''' Reloads the staff grid from the service, discarding any ticks the user had made.
    ''' </summary>
    Private Sub PreencheFuncionarios()
        Me.Cursor = Cursors.WaitCursor
        DGFuncionarios.Clear()

        _LFunc = sMun.GetListaPessoalExportar(UserHelper.AnoCivilAtivoNaSessao)
        For Each Fun As DTOListaPessoal In _LFunc
            ' The tick column starts from Campo_Extra, so staff already flagged for export come in
            ' pre-selected.
            DGFuncionarios.Rows.Add(Fun.NumProcesso, Fun.Docente, Fun.Nome, CBool(Fun.Campo_Extra))
            DGFuncionarios.LastRow.Tag = Fun
        Next

        ' Sorting moves each row together with its Tag, so later loops still pair every row with
        ' its own DTO.
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateForm()
        ' Default end date is 31 December of the active year, shown in the short date format.
        txtDataFim.Text = New DateTime(UserHelper.AnoCivilAtivoNaSessao, 12, 31).ToShortDateString()

        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        PreencheFuncionarios()

        FillLogEnvios()

    End Sub

    Private Sub btListagemFunc_Click(sender As Object, e As EventArgs) Handles btListagemFunc.Click
        ' Both collections are rebuilt on every click, so an earlier selection cannot leak into
        ' this export.
        _LPK.Clear()
        _DictExp.Clear()

        For Each RowAluno As DataGridViewRow In DGFuncionarios.Rows

            'Actualiza Flag se utilizador já exportou e exporta
            Dim F As DTOListaPessoal = CType(RowAluno.Tag, DTOListaPessoal)
            If CBool(RowAluno.Cells(dgtExpImp.Name).Value) Then
                _LPK.Add(F.PK_Pessoal)
            End If

            ' In VB, CInt(True) is -1, so ticked rows map to -1 and unticked rows to 0; a
            ' PK_Pessoal appearing on two rows would make Dictionary.Add throw.
            _DictExp.Add(F.PK_Pessoal, CInt(CBool(RowAluno.Cells(dgtExpImp.Name).Value)))

        Next

        ' With nothing ticked, no folder is created and no task is started.
        If _LPK.Count = 0 Then
            Utils.MostraMessageBox("Exportação", "Não selecionou nenhum Funcionário")
            Exit Sub
        Else
            _ErroBarraProgresso = ""
            ' For example, "Escola A" becomes "Escola_A", and that name is used for both the
            ' folder and the zip.
            _NomeEscola = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
            _PathRoot = Utils.GetPhysicalWebPathPastaTemporaria(Me)
            _AnoCivilExp = UserHelper.AnoCivilAtivoNaSessao

            ' The folder must exist before the background task writes its three files into it.
            If Not My.Computer.FileSystem.DirectoryExists(_PathRoot & "\" & _NomeEscola) Then
                My.Computer.FileSystem.CreateDirectory(_PathRoot & "\" & _NomeEscola)
            End If

            ' TerminouMunicipios is the completion callback; it only runs after
            ' GeraFicheirosMunicipio calls SetAsyncTaskAsFinished.
            StartAsyncTask(AddressOf GeraFicheirosMunicipio, AddressOf TerminouMunicipios, 300, "", Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Writes the staff, descendants and deductions workbooks in that order, then updates the
    ''' export flags; an exception skips every remaining step.
    ''' </summary>
    Private Sub GeraFicheirosMunicipio()
        Try
            Dim DataTableDados As New DataTable
            Dim NomeFicheiro As String = ""

            'Pessoal
            DataTableDados = sMun.GetListaPessoal(_AnoCivilExp, _LPK)
            ' The fixed file names are overwritten on every run, because the streams use
            ' FileMode.Create.
            NomeFicheiro = _PathRoot & "\" & _NomeEscola & "\" & "Pessoal.xls"

            'Cria Ficheiro Excel
            Using MemoryStream As New MemoryStream()
                ' Each table is first serialised into memory and then copied to disk.
                DataTableDados.ToExcelStream(MemoryStream)
                Using stream = New FileStream(NomeFicheiro, FileMode.Create)
                    ' GetBuffer can include unused capacity past the data, so only the bytes up to
                    ' the current Position are written.
                    stream.Write(MemoryStream.GetBuffer(), 0, CInt(MemoryStream.Position))
                    stream.Flush()
                End Using
            End Using

            'Pessoal descendentes
            DataTableDados = sMun.GetListaDescendentes(_LPK)
            NomeFicheiro = _PathRoot & "\" & _NomeEscola & "\" & "Pessoal_Descendentes.xls"

            'Cria Ficheiro Excel
            Using MemoryStream As New MemoryStream()
                DataTableDados.ToExcelStream(MemoryStream)
                Using stream = New FileStream(NomeFicheiro, FileMode.Create)
                    stream.Write(MemoryStream.GetBuffer(), 0, CInt(MemoryStream.Position))
                    stream.Flush()
                End Using
            End Using

            'Pessoal_Descontos
            DataTableDados = sMun.GetListaDescontos(_LPK)
            NomeFicheiro = _PathRoot & "\" & _NomeEscola & "\" & "Pessoal_Descontos.xls"

            'Cria Ficheiro Excel
            Using MemoryStream As New MemoryStream()
                DataTableDados.ToExcelStream(MemoryStream)
                Using stream = New FileStream(NomeFicheiro, FileMode.Create)
                    stream.Write(MemoryStream.GetBuffer(), 0, CInt(MemoryStream.Position))
                    stream.Flush()
                End Using
            End Using

            'Actualiza Utilizadores que Exportam via Web
            sMun.UpdateFuncionarioExportarMunicipio(_DictExp, True, _LogUtilizadorIP)

        Catch ex As Exception
            ' The flag update is only reached once all three files are written; the full exception
            ' text is kept for the error popup.
            _ErroBarraProgresso = ex.ToString()
        Finally
            ' Runs on success and on failure alike, so the completion callback is always
            ' signalled.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub TerminouMunicipios()
        ' Any stored error shows the popup instead of the download, leaving whatever files were
        ' written in the folder.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            ' The zip is created in _PathRoot next to the school folder, not inside it, so it is
            ' never zipped into itself.
            Dim FileName As String = _NomeEscola & ".zip"

            Dim NomeCopiaParaWeb As String = _PathRoot & "\" & FileName

            'Gera o ZIP
            Dim Zip As New ICSharpCode.SharpZipLib.Zip.FastZip
            ' With recursion off, only files directly inside the school folder go into the zip.
            Zip.CreateZip(NomeCopiaParaWeb, _PathRoot & "\" & _NomeEscola, False, "")

            'Envia ZIP para download
            SendFile(NomeCopiaParaWeb, FileName, DownloadContentType.ZipContentType)

            'Apaga o ZIP temporário
            Try
                ' Cleanup runs after the file is handed to SendFile; any failure here is
                ' swallowed, and the remaining files stay until a later export overwrites them.
                File.Delete(NomeCopiaParaWeb)

                'Apaga os lotes 
                Dim FilesArray() As String
                FilesArray = Directory.GetFiles(_PathRoot & "\" & _NomeEscola)
                For Each FName As String In FilesArray
                    File.Delete(FName)
                Next

                ' Directory.Delete without recursion needs an empty folder, which is why the files
                ' are deleted first.
                Directory.Delete(_PathRoot & "\" & _NomeEscola)

            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Sets every staff row's tick cell to match the select-all box.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged

        For Each RowFun As DataGridViewRow In DGFuncionarios.Rows

            RowFun.Cells(dgtExpImp.Name).Value = chkTodos.Checked

        Next

    End Sub


    Private Sub btEnviarFaltas_Click(sender As Object, e As EventArgs) Handles btEnviarFaltas.Click
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Envio de faltas para o SIGA
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        _EnvioFaltasSucesso = False
        ' Clear keeps the columns set by Clone in PesquisaFaltas and drops only the rows from any
        ' earlier send.
        _DTFaltas.Clear()

        For Each RLinhaFalta As Gizmox.WebGUI.Forms.DataGridViewRow In DGFaltas.Rows
            If CBool(RLinhaFalta.Cells(dgtEnviarFalta.Name).Value) Then
                Dim RFalta As DataRow = CType(RLinhaFalta.Tag, DataRow)
                ' ItemArray copies the values into a new row, so the result columns written later
                ' go to these copies and not to the rows tagged in the grid.
                _DTFaltas.Rows.Add(RFalta.ItemArray)
            End If
        Next

        ' With nothing ticked, no confirmation is shown and nothing is sent.
        If _DTFaltas.Rows.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não existem faltas assinaladas para enviar")
            Exit Sub
        Else
            Dim Msg As String

            Msg = "Atenção!"
            Msg = Msg + vbCrLf & "Esta operação irá enviar as faltas assinaladas, para o SIGA (Município)."
            Msg = Msg + vbCrLf & vbCrLf & " - Pretende continuar ?"

            Dim FM As New MyYesOrNoMessageBox
            FM.TituloMensagem = "Ficheiro de Faltas"
            FM.ConteudoMensagem = Msg
            ' The send only starts from the Yes button; answering No leaves the copied rows in
            ' _DTFaltas unused.
            AddHandler FM.BotaoSimClicked, AddressOf EnviaFaltasAte
            FM.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Envia as faltas para o SIGA ( municipio)
    ''' </summary>
    Private Sub EnviaFaltasAte()
        ' The school code is stored for the worker thread, which sends it with every absence.
        _CodigoEscolaMISI = UserHelper.EscolaCodigoEscolaMISI

        Dim FaltasWS As New WebAPI.Send_FaltasPessoal

        'Get Base URL
        Dim ResBaseURL As Tuple(Of Boolean, String, String) = FaltasWS.GetBaseURL(UserHelper.EscolaCodigoEscolaMISI)
        ' Item1 says whether the URL was found, Item2 holds the URL and Item3 the error text.
        If Not ResBaseURL.Item1 Then
            Me.Cursor = Cursors.Default
            Utils.OpenPopupErrosProgressBar(ResBaseURL.Item3, "ERROS")
            Exit Sub
        Else
            _BaseUrlSiga = ResBaseURL.Item2
        End If

        _LoginSiga = UserHelper.Escola_LoginFaltasSIGA
        _PasswSiga = UserHelper.Escola_PasswFaltasSIGA
        _ErroBarraProgresso = ""

        'Barra de progresso
        PBar = New TaskBarEx.FrmProgressBar("EXP_FALTAS_SIGA_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Envio de Faltas - SIGA")
        ' The completion callback is registered before RunTask, so TerminouEnvio runs when the
        ' send ends.
        PBar.Terminou(AddressOf TerminouEnvio)

        Try
            PBar.RunTask(AddressOf SendFicheiroFaltas)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try

    End Sub

    ''' <summary>
    ''' Envio de Faltas para o SIGA (municipio)
    ''' </summary>
    Private Sub SendFicheiroFaltas()
        ' Obtains a token, then sends deletions, then late attachments, then each ticked absence,
        ' and gathers every error into _ErroBarraProgresso.
        Dim FaltasWS As New WebAPI.Send_FaltasPessoal
        Dim NumRowsDT As Integer = _DTFaltas.Rows.Count

        If Not PBar Is Nothing Then
            ' The range is 1 to N+4. For 3 absences the maximum is 7; the connection report uses 2
            ' and the absences use 3, 4 and 5.
            PBar.SetMinMaxProgressBar(1, NumRowsDT + 4)
        End If

        Dim k As Integer = 2

        If Not PBar Is Nothing Then
            PBar.ReportProgress(k, "", "A estabelecer ligação com o SIGA")
        End If
        k += 1

        'Gera Token
        Dim ResToken As Tuple(Of String, String) = FaltasWS.SetToken(_BaseUrlSiga, _LoginSiga, _PasswSiga)
        ' A non-empty Item1 is an error; leaving here keeps _EnvioFaltasSucesso False and sends
        ' nothing.
        If ResToken.Item1 <> "" Then
            _ErroBarraProgresso = "Não foi possivel obter o Token." & vbCrLf & ResToken.Item1
            Exit Sub
        End If
        _EnvioFaltasSucesso = True

        Dim LErrosEnvio As New List(Of String)

        'Começa por apagar as faltas acumuladas para uma determinada data
        Dim ResEnviaFaltasApagadas As Tuple(Of String, List(Of Integer)) = SendFicheiroFaltasApagadas(ResToken.Item2)
        ' Deletions for the period go out before the active absences; an error here is recorded
        ' but does not stop the rest.
        If Trim(ResEnviaFaltasApagadas.Item1) <> "" Then
            LErrosEnvio.Add(ResEnviaFaltasApagadas.Item1)
        End If
        _LFKFaltaFunc.Clear()
        ' The list is replaced by the returned one, which is empty whenever the helper failed
        ' before the call returned.
        _LFKFaltaFunc = ResEnviaFaltasApagadas.Item2

        'Envia anexos que tenham sido adicionados a faltas no ano anterior, após as faltas terem sido enviadas
        Dim ResEnviaAnexosPosteriores As Tuple(Of String, List(Of Integer)) = SendAnexosPosteriores(ResToken.Item2)
        If Trim(ResEnviaAnexosPosteriores.Item1) <> "" Then
            LErrosEnvio.Add(ResEnviaAnexosPosteriores.Item1)
        End If
        _LFKFaltaFuncAnexosPosteriores.Clear()
        _LFKFaltaFuncAnexosPosteriores = ResEnviaAnexosPosteriores.Item2

        'Envia faltas ativas
        For Each RowF As DataRow In _DTFaltas.Rows

            'Nome do funcionário para apresentar na barra de progresso
            Dim PKFaltaFunc As Integer = RowF.Try("Processo", CInt(0))
            ' The Processo value is used both as the label and as the key sent to SIGA.
            Dim NomeFunc As String = RowF.Try("Nome", "")

            If Not PBar Is Nothing Then
                ' The counter runs two ahead of the absence number, so k=3 shows "(1 de N)".
                PBar.ReportProgress(k, "", CStr(PKFaltaFunc) & " - " & NomeFunc & " (" & CStr(k - 2) & " de " & NumRowsDT & ")")
            End If
            k += 1

            ' Each absence is sent in its own Try, so one failure does not stop the others.
            Try
                'Envio da falta
                Dim ResEnvio As Tuple(Of Boolean, String) = FaltasWS.SendFault(_BaseUrlSiga, _CodigoEscolaMISI, RowF.Try("NIF", CStr("0")), PKFaltaFunc, NomeFunc, RowF.Try("ID_Falta", CInt(0)), RowF.Try("DataFaltaComoString", CStr("")), RowF.Try("Dia_Completo", CInt(0)), RowF.Try("Horas", CDbl(0)), RowF.Try("Numero_Municipio", CStr("")), RowF.Try("CategoriaProfissional", CStr("")), RowF.Try("FKFaltaFuncionario", CInt(0)), RowF.Try("FaltaComAnexosJustificacao", CBool(False)), RowF.Try("DataCriacaoFaltaComoString", ""), RowF.Try("Codigo_Falta", ""))

                'Resultado do envio
                RowF("Recebido_Com_Sucesso") = ResEnvio.Item1
                ' The outcome is written into the copied row, which ends up in the Excel file and
                ' the log.
                RowF("Info_Rececao") = ResEnvio.Item2

            Catch ex As Exception
                RowF("Recebido_Com_Sucesso") = False
                RowF("Info_Rececao") = ex.ToString()

                ' Any exception marks the whole send as failed; the same exception text is
                ' recorded only once.
                _EnvioFaltasSucesso = False
                If LErrosEnvio.Count = 0 Then
                    LErrosEnvio.Add(ex.ToString())
                ElseIf Not LErrosEnvio.Contains(ex.ToString()) Then
                    LErrosEnvio.Add(ex.ToString())
                End If

            End Try
        Next


        If LErrosEnvio.Count > 0 Then
            ' The text is appended, so a token or earlier error message is kept.
            _ErroBarraProgresso += String.Join(vbCrLf, LErrosEnvio)
        End If

    End Sub
    ''' <summary>
    ''' Envia as faltas que devem ser apagadas por ter sido anexado documentação justificativa
    ''' </summary>
    ''' <returns></returns>
    Private Function SendFicheiroFaltasApagadas(Token As String) As Tuple(Of String, List(Of Integer))
        ' Covers 1 January to the end date, both in the end date's year; an end date of 15 March,
        ' for example, gives the span from 1 January to 15 March. On failure it returns the
        ' exception text together with an empty list.
        Dim LFK As New List(Of Integer)

        Try
            Dim DataFimFT As Date = CDate(txtDataFim.Text).Date
            Dim DataIniFT As Date = New DateTime(DataFimFT.Year, 1, 1).Date
            Dim FaltasWS As New WebAPI.Send_FaltasPessoal

            LFK = FaltasWS.SendFaultDeleted(_BaseUrlSiga, DataIniFT, DataFimFT, _CodigoEscolaMISI, Token)

        Catch ex As Exception
            Return Tuple.Create(ex.ToString(), LFK)
        End Try

        Return Tuple.Create("", LFK)
    End Function

    ''' <summary>
    ''' Envia anexos que tenham sido adicionados após as faltas terem sido enviadas
    ''' </summary>
    ''' <returns></returns>
    Private Function SendAnexosPosteriores(Token As String) As Tuple(Of String, List(Of Integer))
        ' Uses the same period and failure handling as SendFicheiroFaltasApagadas, but asks the
        ' API to send attachments added later.
        Dim LFK As New List(Of Integer)

        Try
            Dim DataFimFT As Date = CDate(txtDataFim.Text).Date
            Dim DataIniFT As Date = New DateTime(DataFimFT.Year, 1, 1).Date
            Dim FaltasWS As New WebAPI.Send_FaltasPessoal

            LFK = FaltasWS.SendAnexosFaltaPosteriores(_BaseUrlSiga, DataIniFT, DataFimFT, _CodigoEscolaMISI, Token)

        Catch ex As Exception
            Return Tuple.Create(ex.ToString(), LFK)
        End Try

        Return Tuple.Create("", LFK)
    End Function

    Private Sub TerminouEnvio()

        ' The bytes are taken now, before PesquisaFaltas clears _DTFaltas below, so they include
        ' the result columns of this send.
        Dim ByteFaltas() As Byte = _DTFaltas.ExportToNewByteArrayExcel()
        Dim FileName As String = "Exp_Faltas_Ate_" & txtDataFim.Text & ".xls"
        Dim EnvioSucesso As Boolean = _EnvioFaltasSucesso

        ' The send counts as successful only when a token was obtained and no error text was
        ' gathered.
        If EnvioSucesso Then
            'Só é considerado sucesso se não houver erros
            EnvioSucesso = (Trim(_ErroBarraProgresso) = "")
        End If


        ' The log is saved whether or not the send succeeded, including the rows, the error text
        ' and the base URL.
        Dim IDLog As Integer = sMun.SaveLogMunicipioExpFaltas(UserHelper.AnoCivilAtivoNaSessao, ByteFaltas, FileName, EnvioSucesso, _ErroBarraProgresso, _LogUtilizadorIP, _DTFaltas, _BaseUrlSiga)


        ' The keys of deleted absences are only stored when a log id greater than zero came back.
        If IDLog > 0 AndAlso _LFKFaltaFunc.Count > 0 Then
            sMun.SaveLogFaltasApagadasEnviadasSIGA(IDLog, _LFKFaltaFunc)
        End If


        If IDLog <> 0 AndAlso _LFKFaltaFuncAnexosPosteriores.Count > 0 Then
            sMun.SaveLogAnexosPosterioresSIGA(IDLog, _LFKFaltaFuncAnexosPosteriores)
        End If

        ' Refreshes the log grid and silently reloads the absences, which empties _DTFaltas.
        FillLogEnvios()
        PesquisaFaltas(False)


        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The Excel result is only downloaded when there were no errors; otherwise the error
            ' popup is shown.
            SendFile(ByteFaltas, FileName, DownloadContentType.ExcelContentType)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFuncionarios.CellDoubleClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgtNumMunicipio.Index Then
            Dim F As DTOListaPessoal = CType(DGFuncionarios.Rows(e.RowIndex).Tag, DTOListaPessoal)
            ' The editor opens only when the municipal number is blank or "0", or when the
            ' user-type flag in the session is set.
            If Trim(F.Docente) = "" OrElse F.Docente = "0" OrElse UserHelper.TipoUtilizadorProgramaInovar Then
                Dim SForm As New JNumMunicipio
                AddHandler SForm.AlterouDados, AddressOf AtualizaNumMunicipio
                SForm.PopulateForm(F)
                SForm.ShowDialog()
            End If



        End If

    End Sub
    ''' <summary>
    ''' Atualiza número municipio, nos dados visionados
    ''' </summary>
    ''' <param name="Num"></param>
    Private Sub AtualizaNumMunicipio(ByVal Num As String)
        ' Assumes the current row is still the one that was double-clicked when the editor raises
        ' AlterouDados.
        Dim Row As DataGridViewRow = DGFuncionarios.CurrentRow
        Row.Cells(dgtNumMunicipio.Name).Value = Num

        'Atualiza o tag
        Dim F As DTOListaPessoal = CType(Row.Tag, DTOListaPessoal)
        ' The Tag DTO is updated as well, so later reads of the row see the new number without a
        ' reload.
        F.Docente = Num

    End Sub

    Private Sub FillLogEnvios()
        Me.Cursor = Cursors.WaitCursor
        DGLog.Clear()

        For Each DTO_Log As DTOExpPessoalMISILOG In sMun.GetLOGMunicipioExpFaltas(UserHelper.AnoCivilAtivoNaSessao)
            'DataGridView
            Dim Erros As String = ""
            ' The grid shows only "..." as a marker; the full text stays in the DTO used by
            ' DGLog_CellClick.
            If Trim(DTO_Log._ResultadoExportacaoIGEFE) <> "" Then
                Erros = "..."
            End If

            Dim Ficheiro As String = DTO_Log.Nome_FicheiroZIP
            ' An entry with neither a file name nor error text is shown as "Sem alterações".
            If Trim(DTO_Log.Nome_FicheiroZIP) = "" AndAlso Trim(DTO_Log._ResultadoExportacaoIGEFE) = "" Then
                Ficheiro = "Sem alterações"
            End If

            Me.DGLog.Rows.Add(DTO_Log.Data_Envio, Ficheiro, Erros)

            Dim LastRow As DataGridViewRow = Me.DGLog.LastRow
            LastRow.Cells(dgtData.Name).ToolTipText = DTO_Log.Utilizador_Programa

            ' Failed sends are highlighted, and the error cell gets a hint only when there is text
            ' to show.
            If Not DTO_Log.Envio_Sucesso Then
                LastRow.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                If Trim(DTO_Log._ResultadoExportacaoIGEFE) <> "" Then
                    LastRow.Cells(dgtErros.Name).ToolTipText = "Clique para ver o erro"
                End If
            End If
            LastRow.Tag = DTO_Log

        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking the error column opens the stored error text for that log entry, if it has any.
    ''' </summary>
    Private Sub DGLog_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGLog.CellClick
        If Not DGLog.CurrentRow Is Nothing Then
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgtErros.Index Then
                Me.Cursor = Cursors.WaitCursor

                Dim RLog As DTOExpPessoalMISILOG = DirectCast(DGLog.Rows(e.RowIndex).Tag, DTOExpPessoalMISILOG)


                If Trim(RLog._ResultadoExportacaoIGEFE) <> "" Then
                    Utils.OpenPopupErrosProgressBar(RLog._ResultadoExportacaoIGEFE, "ERROS")
                End If
                Me.Cursor = Cursors.Default

            End If


        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a log row downloads its stored zip; an entry without one does nothing.
    ''' </summary>
    Private Sub DGLog_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGLog.CellDoubleClick
        If Not DGLog.CurrentRow Is Nothing Then
            If e.RowIndex >= 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim RLog As DTOExpPessoalMISILOG = DirectCast(DGLog.Rows(e.RowIndex).Tag, DTOExpPessoalMISILOG)
                If RLog.Ficheiro_ZIP Is Nothing Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                SendFile(RLog.Ficheiro_ZIP, RLog.Nome_FicheiroZIP, DownloadContentType.ZipContentType)
                Me.Cursor = Cursors.Default

            End If
        End If
    End Sub

    Private Sub btProcuraFaltas_Click(sender As Object, e As EventArgs) Handles btProcuraFaltas.Click
        pnlListagem.Visible = False

        ' These are the texts of the masked box when left unfilled, and they are rejected along
        ' with blank input.
        If txtDataFim.Text = "  -  -" Or txtDataFim.Text = "  -  -    " Or _
          Trim(txtDataFim.Text) = "" Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação", "Data inválida")
            txtDataFim.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaDatasCaixas("Data", txtDataFim, True) Then
                Me.Cursor = Cursors.Default
                txtDataFim.Focus()
                Exit Sub
            Else
                Dim DataFT As Date = CDate(txtDataFim.Text).Date
                ' The end date must fall in the active year, because the search always starts on 1
                ' January of that year.
                If DataFT.Year <> UserHelper.AnoCivilAtivoNaSessao Then
                    Me.Cursor = Cursors.Default
                    Utils.MostraMessageBox("Validação", "A data está fora do ano civil")
                    txtDataFim.Focus()
                    Exit Sub
                End If
            End If
        End If

        PesquisaFaltas(True)
    End Sub

    ''' <summary>
    ''' MostraMensagens is False when called after a send, so the refresh shows no message boxes.
    ''' </summary>
    Private Sub PesquisaFaltas(MostraMensagens As Boolean)
        pnlListagem.Visible = False

        Me.Cursor = Cursors.WaitCursor

        Dim dtFaltas As New DataTable
        _DTFaltas.Clear()
        DGFaltas.Clear()

        Dim LPK As New List(Of Integer)

        ' The staff selection comes from the same tick column that the export uses.
        For Each RowAluno As DataGridViewRow In DGFuncionarios.Rows
            'Actualiza Flag se utilizador já exportou e exporta
            Dim F As DTOListaPessoal = CType(RowAluno.Tag, DTOListaPessoal)
            If CBool(RowAluno.Cells(dgtExpImp.Name).Value) Then
                LPK.Add(F.PK_Pessoal)
            End If
        Next

        If LPK.Count = 0 Then
            Me.Cursor = Cursors.Default
            If MostraMensagens Then
                Utils.MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            End If
            Exit Sub
        Else
            'Pesquisar faltas
            Dim DataIniFT As Date = New DateTime(UserHelper.AnoCivilAtivoNaSessao, 1, 1).Date
            Dim DataFimFT As Date = CDate(txtDataFim.Text).Date
            dtFaltas = sMun.ExpFaltasParaMunicipio_SIGA(LPK, DataIniFT, DataFimFT)

            'Não existem faltas
            If dtFaltas.Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                If MostraMensagens Then
                    Utils.MostraMessageBox("Exportação", "Não existem faltas para enviar")
                End If
                Exit Sub
            Else
                'Faltas chegaram

                _DTFaltas = dtFaltas.Clone()

                ' Rows with an empty Nome are left out, so they can never be ticked or sent; the
                ' rest are sorted by name.
                For Each RowF As DataRow In dtFaltas.Select("Nome <> ''", "Nome ASC")
                    'Faltas
                    DGFaltas.Rows.Add(
                   RowF.Try("Processo", CInt(0)),
                   RowF.Try("Descricao_Falta", CStr("")),
                   RowF.Try("Data", CStr("")),
                   RowF.Try("Horas", CDbl(0)),
                   CBool(False)
                   )
                    Dim RowFaltas As DataGridViewRow = Me.DGFaltas.LastRow
                    RowFaltas.Cells(dgtProcessoFalta.Name).ToolTipText = RowF.Try("Nome", CStr(""))
                    ' The Tag holds the original row from dtFaltas, which btEnviarFaltas_Click
                    ' later copies.
                    RowFaltas.Tag = RowF

                Next

                Me.Cursor = Cursors.Default
                pnlListagem.Visible = True

            End If

        End If

    End Sub


    ''' <summary>
    ''' Sets every absence row's send cell to match the select-all box.
    ''' </summary>
    Private Sub chkTodasFaltas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodasFaltas.CheckedChanged
        For Each RowFalta As DataGridViewRow In DGFaltas.Rows

            RowFalta.Cells(dgtEnviarFalta.Name).Value = chkTodasFaltas.Checked

        Next
    End Sub
End Class
