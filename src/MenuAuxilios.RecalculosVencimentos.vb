' Runs auxiliary payroll jobs: importing staff documents from uploaded ZIP files, and
' recalculating or checking salaries, meal allowance, IRS and CGA codes for fixed years and
' months. Most jobs follow one chain. A click handler clears a shared result list. An opener
' creates a progress bar keyed by the user's IP text and registers a completion callback. A worker
' calls a service, passing a ProgressReporter wired to that bar, and stores the result in the
' shared field. The callback then shows either the error text in _ErroBarraProgresso or a review
' window built from that field, so it depends on the worker having filled both.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports InovarMais.Core.Extensions
Partial Public Class MenuAuxilios
    Inherits InovarMais.Core.Web.UserControlBase

#Region "Variaveis - MenuAuxilios"

#End Region

#Region "Extrai Ficheiro ZIP (Documentos)"
    ''' <summary>
    ''' Imports every uploaded ZIP. For each file entry, all digits in the entry name are joined
    ''' into a process number, which is mapped to a staff key. The entry's bytes are then saved as a
    ''' personal document titled "Documento - &lt;digits&gt;&lt;extension&gt;", unless that staff
    ''' member already has a document with that title. For example, "A12_B34.pdf" gives "1234" and
    ''' the title "Documento - 1234.pdf". Saved documents are counted in _TotalDocumentos, and
    ''' failures go to _ErroImportarDocumentos and _ErroBarraProgresso.
    ''' </summary>
    Private Sub GravaFicheirosZip()
        Dim sPessoal As New InovarServices.Pessoal.PessoalService
        Dim sImagens As New InovarServices.Pessoal.ImagensService
        Try
            ' Both counters are reset before the loop, so a second import reports only its own
            ' totals and errors.
            _TotalDocumentos = 0 : _ErroImportarDocumentos = ""
            For Each sFile As String In OpenFileDialog1.Files
                Dim uploadedFile As HttpPostedFileHandle = OpenFileDialog1.Files(sFile)
                Dim ficheiro As String = System.IO.Path.GetFileName(uploadedFile.PostedFileName)
                ' An empty file name leaves the whole method, so the remaining uploads are
                ' skipped. The outer Finally still marks the async task finished.
                If ficheiro = "" Then Exit Sub
                Dim extension As String = (New System.IO.FileInfo(ficheiro)).Extension
                ' This accepts only a name whose extension is ".ZIP", in any case. A rejected file
                ' sets the message but does not stop the loop, so later
                ' files are still imported.
                If UCase(extension) <> ".ZIP" Then
                    _ErroImportarDocumentos = "Ficheiro incompativel, o ficheiro tem de ser ZIP"
                Else
                    ' The extension check above uses PostedFileName, but the data is read from
                    ' FileName, which is opened as a file path on disk.
                    Dim sFileName As String = uploadedFile.FileName
                    Dim fileStream As System.IO.FileStream = Nothing
                    Dim zipStream As ZipFile = Nothing
                    Try
                        ' An exception inside one ZIP is caught by the inner Catch, which
                        ' overwrites the two error fields and moves on to the next upload. After
                        ' several failing files, only the last file's error remains.
                        fileStream = System.IO.File.OpenRead(sFileName)
                        zipStream = New ZipFile(fileStream)
                        For Each zEntry As ZipEntry In zipStream
                            ' Directory entries fall into the empty Then branch and are ignored.
                            If zEntry.IsDirectory Then
                            Else
                                Dim partesNome() As String = Split(zEntry.Name, ".")
                                Dim extensao As String = ""
                                ' The extension is always the last dot-separated part. "123.pdf"
                                ' gives ".pdf", and "123.scan.pdf" also gives
                                ' ".pdf". A name with no dot gets no extension.
                                If UBound(partesNome) > 0 Then
                                    extensao = "." & partesNome(UBound(partesNome))
                                End If
                                'descodifica OS DOCENTES
                                'get pk Docente
                                Dim IDProc As String = System.Text.RegularExpressions.Regex.Replace(zEntry.Name, "[^\d]", "")
                                ' A name with no digits gives "", which fails TryParse, so the
                                ' entry is skipped. A digit run too long for Integer also fails
                                ' TryParse, so that entry is skipped as well.
                                Dim ProcNr As Integer
                                If Integer.TryParse(IDProc, ProcNr) Then
                                    ' A zero key means no staff record matched the process number,
                                    ' so the entry is skipped without any message.
                                    Dim pkDocExt As Integer = sPessoal.GetPKPessoalPeloProcesso(ProcNr)
                                    If pkDocExt <> 0 Then
                                        ' In VB the bound 4096 gives a 4097-byte array. It serves
                                        ' only as the copy buffer for StreamUtils.Copy.
                                        Dim content As Byte() = New Byte(4096) {}
                                        Dim aa As System.IO.Stream
                                        aa = zipStream.GetInputStream(zEntry)
                                        Using mStream As New IO.MemoryStream
                                            'Avalia se num processo já exite um documento com o mesmo nome.
                                            'se já existir um documento com o mesmo nome não cria um duplicado.
                                            Dim NomeDoc As String = "Documento - " & IDProc & extensao
                                            ' The whole entry is copied into memory before the
                                            ' duplicate check, so its bytes are read even when the
                                            ' entry is then skipped.
                                            StreamUtils.Copy(aa, mStream, content)
                                            ' The staff member's document list is fetched again
                                            ' for every entry. A document saved earlier in the
                                            ' same run is therefore found, and two ZIP entries
                                            ' with the same digits and extension produce only one
                                            ' document.
                                            If sImagens.GetDocumentosPessoal(pkDocExt).Exists(Function(z) z.Titulo = NomeDoc) = True Then
                                                ' Continue For moves to the next ZIP entry, and the
                                                ' Using block still disposes the memory stream.
                                                Continue For
                                            Else
                                                'cria documento
                                                Dim Dados As New InovarServices.DALDTOsPESSOAL.DTODocumentoPessoal(0, pkDocExt, Date.Now.ToShortDateString, "", "", mStream.ToArray, NomeDoc, NomeDoc, 0, "", False)
                                                sImagens.SaveDocumentoPessoal(Dados, _LogUtilizadorIP)
                                                _TotalDocumentos += 1
                                            End If
                                        End Using
                                        aa.Dispose()
                                    End If
                                End If
                            End If
                        Next
                    Catch zzz As Exception
                        _ErroImportarDocumentos = zzz.Message
                        _ErroBarraProgresso = zzz.ToString
                    Finally
                        ' Both streams are released whether the entry loop finished or threw. Each
                        ' one is checked for Nothing, because either open call can fail first.
                        If fileStream IsNot Nothing Then fileStream.Dispose()
                        If zipStream IsNot Nothing Then zipStream.TryDispose()
                    End Try
                End If
            Next
        Catch ex As Exception
            _ErroImportarDocumentos = ex.Message
            _ErroBarraProgresso = ex.ToString
        Finally
            ' The task is marked finished on success, on failure and on the early Exit Sub alike.
            Me.SetAsyncTaskAsFinished()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the import outcome. A full error trace takes precedence over the short message, and
    ''' the count appears only when both are blank. For example, a rejected .rar upload followed by
    ''' a good ZIP that saved 3 documents shows only the incompatible-file message, not the count of
    ''' 3.
    ''' </summary>
    Private Sub MostraResultadosImportacao()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        If Trim(_ErroImportarDocumentos) <> "" Then
            utils.MostraMessageBox("Erro", _ErroImportarDocumentos) : Exit Sub
        End If
        utils.MostraMessageBox("Importar Documentos", "Foram gravadas '" & _TotalDocumentos & "' Documentos de Funcionários/Docentes")
    End Sub
#End Region

#Region "Progress Bar"
    ''' <summary>
    ''' This is the completion callback for jobs that return no list. It shows the error popup or a
    ''' fixed success message.
    ''' </summary>
    Private Sub MostraResultadoBarraProgresso()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        utils.MostraMessageBox("Auxilios", "Auxílio concluido")
    End Sub

#End Region

#Region "Verificar Ficheiro IRS Verbas"
    ''' <summary>
    ''' Opens the IRS file check window preset to the year 2016. It shares no state with the other
    ''' jobs.
    ''' </summary>
    Private Sub btVerificarFicheiroIRSMensal_Click(sender As Object, e As EventArgs) Handles btVerificarFicheiroIRSMensal.Click
        Dim jan As New JRecalculaFicheiroIRS
        jan.PopulateForm(2016)
        jan.ShowDialog()
    End Sub
#End Region

#Region "Recalcular IRS validador 2016"
    ''' <summary>
    ''' The error text and the IRS result list are cleared before the run, so a window opened after
    ''' this run cannot show rows left by an earlier one.
    ''' </summary>
    Private Sub btVencFev2017_Click(sender As Object, e As EventArgs) Handles btVencFev2017.Click
        _ErroBarraProgresso = ""
        _LdtoVencimentosRecalcularIRS.Clear()
        AbreProgressIRS_Jan_Fev()
    End Sub

#End Region

#Region "Colocar Codigo 25 CGA"
    ''' <summary>
    ''' StartAsyncTask runs ColocaCodigos25CGA as the worker and AbreJanelaCodigosCGA25 as the
    ''' completion step. Clearing the list first keeps stale rows out of the window.
    ''' </summary>
    Private Sub btCodigoCGA25_Click(sender As Object, e As EventArgs) Handles btCodigoCGA25.Click
        _LVencCodigosCGA25.Clear()
        StartAsyncTask(AddressOf ColocaCodigos25CGA, AddressOf AbreJanelaCodigosCGA25, 300, "", Nothing)
    End Sub
    ''' <summary>
    ''' Loads the salaries for the current school with the fixed values 2017 and 8. An exception is
    ''' stored as text for the callback rather than rethrown, and Finally marks the task finished
    ''' either way.
    ''' </summary>
    Private Sub ColocaCodigos25CGA()
        _ErroBarraProgresso = ""
        Try
            ' This assignment replaces the list object that the click handler cleared.
            _LVencCodigosCGA25 = sAuxilios.GetVencimentosParaCodigosCGA25(_IDEscola, 2017, 8)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try
    End Sub
    ''' <summary>
    ''' Either shows the stored error or opens the code window with the same 2017 and 8 values and
    ''' the loaded list.
    ''' </summary>
    Private Sub AbreJanelaCodigosCGA25()
        If Trim(_ErroBarraProgresso) <> "" Then utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        Dim jan As New JColocarCodigoCGA25
        jan.PopulateForm(2017, 8, _LVencCodigosCGA25)
        jan.ShowDialog()
    End Sub
#End Region

#Region "ReCalcula Sub Refeicao"
    ''' <summary>
    ''' Clearing the shared recalculation list first means the meal allowance window never shows
    ''' rows from a different recalculation that used the same field.
    ''' </summary>
    Private Sub btRecalculaSubRef_Click(sender As Object, e As EventArgs) Handles btRecalculaSubRef.Click
        _LdtoVencimentosRecalcular.Clear()
        AbreProgressRecalculo_SubRefeicao()
    End Sub

#End Region

#Region "Extrair Funcionarios Municipio - Ficheiro EVVOTOR"
    ''' <summary>
    ''' Opens the municipality staff window directly, with no progress bar and no shared state.
    ''' </summary>
    Private Sub btFicheiroEVVOTOR_Click(sender As Object, e As EventArgs) Handles btFicheiroEVVOTOR.Click
        Dim jan As New JFuncionariosMunicipio
        jan.PopulateForm()
        jan.ShowDialog()
    End Sub

#End Region

#Region "RE-Calculo Vencimentos - DL 10-B/2020 e DL 10/2021"
    ''' <summary>
    ''' Despite the region title, this button clears the list and starts only the DL 10/2021 chain.
    ''' </summary>
    Private Sub btRecalcularVencimentos_Click(sender As Object, e As EventArgs) Handles btRecalcularVencimentos.Click
        _LdtoVencimentosRecalcular.Clear()
        AbreProgressRecalculo_Venc_DL102021()
    End Sub
    ''' <summary>
    ''' Opener for the DL 10-B/2020 recalculation. It clears the error text, creates the progress
    ''' bar, sets its title, registers the completion callback and only then runs the worker. An
    ''' exception raised by RunTask itself is stored for the callback to show.
    ''' </summary>
    Private Sub AbreProgressRecalculo_Venc()

        'recalculo Vencimentos 
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("RECAL_VENCIMENTOS_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Recalculo Vencimentos - DL 10-B/2020")
        PBar.Terminou(AddressOf AbreJanelaRecalcularVenc_DL10B2020)
        Try
            PBar.RunTask(AddressOf RecalculaVencimentos_DL10B2020)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub RecalculaVencimentos_DL10B2020()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        ' These delegates forward the service's progress calls to PBar. PBar is assigned by the
        ' opener before RunTask, and the worker relies on that.
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)
        ' Calls the recalculation service for the current school with 2020, 1, 3, 4 and empty or
        ' false options. The result replaces the shared list that the callback reads.
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().Recalcula_Vencimentos(_IDEscola, 2020, 1, 3, 4, "", False, False, "", progresso,
                                                                                                            New List(Of Integer), 0.00, False, 0, "", 0)
    End Sub
    ''' <summary>
    ''' Shows the error if one was stored. Otherwise it opens the recalculation window with 2020 and
    ''' 4, the same final number given to the service.
    ''' </summary>
    Private Sub AbreJanelaRecalcularVenc_DL10B2020()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JRecalculaVencimentos
        jan.PopulateForm(2020, 4, _LdtoVencimentosRecalcular, "ALTERAções SALARIAIS - DL 10-B/2020")
        jan.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same chain as the DL 10-B/2020 opener, with its own title and callback.
    ''' </summary>
    Private Sub AbreProgressRecalculo_Venc_DL102021()

        'recalculo Vencimentos 
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("RECAL_VENCIMENTOS_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Recalculo Vencimentos - DL 10/2021")
        PBar.Terminou(AddressOf AbreJanelaRecalcularVenc_DL102021)
        Try
            PBar.RunTask(AddressOf RecalculaVencimentos_DL102021)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub RecalculaVencimentos_DL102021()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)
        ' Same service call as the 2020 version, except for 2021, 1, 1, 2 and the option "N".
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().Recalcula_Vencimentos(_IDEscola, 2021, 1, 1, 2, "N", False, False, "", progresso,
                                                                                                            New List(Of Integer), 0.00, False, 0, "", 0)
    End Sub
    ''' <summary>
    ''' The window receives 2021 and 2, matching the last number given to the service.
    ''' </summary>
    Private Sub AbreJanelaRecalcularVenc_DL102021()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JRecalculaVencimentos
        jan.PopulateForm(2021, 2, _LdtoVencimentosRecalcular, "ALTERAções SALARIAIS - DL 10/2021")
        jan.ShowDialog()
    End Sub
#End Region

#Region "RE-Calculo Vencimentos Nota Informativa IGEFE Nº5/2020"
    ''' <summary>
    ''' Clears the shared list, then starts the IGEFE fixed-value recalculation.
    ''' </summary>
    Private Sub btRecalcVencIGEFENotaInf_5_Click(sender As Object, e As EventArgs) Handles btRecalcVencIGEFENotaInf_5.Click
        _LdtoVencimentosRecalcular.Clear()
        AbreProgressRecalculo_IGEFENotaInf5()
    End Sub
    ''' <summary>
    ''' The bar key here has no underscore between its prefix and the IP text, unlike the other
    ''' keys.
    ''' </summary>
    Private Sub AbreProgressRecalculo_IGEFENotaInf5()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("RECAL_VENCIMENTOS_IGEFE" & _LogUtilizadorIP, True)
        PBar.SetTitle("Recalculo Vencimentos - Nota informativa Nº5/IGEFE")
        PBar.Terminou(AddressOf AbreJanelaRecalcularVenc_IGEFENotaInf5)
        Try
            PBar.RunTask(AddressOf RecalculaVencimentos_IGEFENotaInf5)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub RecalculaVencimentos_IGEFENotaInf5()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        Dim Descr As String = "Aux Recal VENC Valor Fixo-Nota Inform IGEFE Nº5/2020"

        ' Uses the shorter overload of Recalcula_Vencimentos. It takes the value -0.01, the code
        ' list 218, 245, 340, 370 and a description in place of the flag arguments used elsewhere.
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().Recalcula_Vencimentos(_IDEscola, 2020, 1, 5, 6, -0.01,
                                                                                                            {218, 245, 340, 370}.ToList, Descr, progresso)
    End Sub
    ''' <summary>
    ''' Opens the fixed-value window with 2020 and 6, passing a title and a short label.
    ''' </summary>
    Private Sub AbreJanelaRecalcularVenc_IGEFENotaInf5()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JRecalculaVencimentosFixo
        jan.PopulateForm(2020, 6, _LdtoVencimentosRecalcular, UCase("Recalculo Vencimentos - Nota informativa Nº5/IGEFE"), "IGEFE Nº5/2020")
        jan.ShowDialog()
    End Sub

#End Region


#Region "RE-Calculo Subsidio Refeição"
    ''' <summary>
    ''' Opener for the meal allowance recalculation, following the same chain as the others.
    ''' </summary>
    Private Sub AbreProgressRecalculo_SubRefeicao()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("RECAL_VENCIMENTOS_SUBREF" & _LogUtilizadorIP, True)
        PBar.SetTitle("Recalculo Subsidio Refeição - portaria 280/2022")
        PBar.Terminou(AddressOf AbreJanelaRecalculo_SubRefeicao)
        Try
            PBar.RunTask(AddressOf Recalcula_SubRefeicao)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub Recalcula_SubRefeicao()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        Dim Descr As String = "Aux Recal Sub Ref - portaria 280/2022"
        ' Builds the meal allowance list for 2022 with 10, 11 and 12, the description, and the
        ' amounts 4.77 and 5.2.
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().GetLista_RecalculoSubRefeicao(_IDEscola, 2022, 10, 11, 12,
                                                                                                                   Descr, 4.77, 5.2, progresso)

    End Sub
    ''' <summary>
    ''' The window receives 2022 and 12, the last of the three numbers given to the service.
    ''' </summary>
    Private Sub AbreJanelaRecalculo_SubRefeicao()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JRecalculaVencimentosFixo
        jan.PopulateForm(2022, 12, _LdtoVencimentosRecalcular, UCase("Recalculo Subsidio Refeição - portaria 280/2022"), "portaria 280/2022")
        jan.ShowDialog()
    End Sub

#End Region

#Region "Calcula vencimentos negativos - DL 10-B/2020 (diferença IRS )"
    ''' <summary>
    ''' Clears the shared list, then starts the IRS difference job for DL 10-B/2020.
    ''' </summary>
    Private Sub btDifIRS_DL10B_Click(sender As Object, e As EventArgs) Handles btDifIRS_DL10B.Click
        _LdtoVencimentosRecalcular.Clear()
        AbreProgress_DifIRSDL10B()
    End Sub
    Private Sub AbreProgress_DifIRSDL10B()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("DIFIRSDL10B_" & _LogUtilizadorIP, True)
        PBar.SetTitle("DL 10-B/2020 (Diferenças IRS)")
        PBar.Terminou(AddressOf AbreJanela_DifIRSDL10B)
        Try
            PBar.RunTask(AddressOf Recalcula_DifIRSDL10B)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Fetches IRS differences for the school with 2020 and 4 into the shared list.
    ''' </summary>
    Private Sub Recalcula_DifIRSDL10B()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().GetDiferencaIRS_DL10B(_IDEscola, 2020, 4, progresso)

    End Sub
    ''' <summary>
    ''' Opens the IRS difference window with the same 2020 and 4 values.
    ''' </summary>
    Private Sub AbreJanela_DifIRSDL10B()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JDiferencaIRS_DL10B
        jan.PopulateForm(2020, 4, _LdtoVencimentosRecalcular, "ALTERAções SALARIAIS - DL 10-B/2020 (Diferença IRS)")
        jan.ShowDialog()
    End Sub

#End Region

#Region "IRS Tributavel Importacoes"
    ''' <summary>
    ''' The year is read from the session before the confirmation box appears and is kept in
    ''' _AnoVenc, which the worker reads later. The job starts only through the BotaoSimClicked
    ''' handler.
    ''' </summary>
    Private Sub btIRSImportacoes_Click(sender As Object, e As EventArgs) Handles btIRSImportacoes.Click
        _AnoVenc = UserHelper.AnoCivilAtivoNaSessao
        Dim jan2 As New MyYesOrNoMessageBox With {.TituloMensagem = "Auxílios",
                                                 .ConteudoMensagem = "Corrigir IRS Tributável dos vencimentos importados da QUALATIA de " & _AnoVenc & " ?"}
        AddHandler jan2.BotaoSimClicked, AddressOf AbreProgress_IRS_QUALATIA

        jan2.ShowDialog()
    End Sub
    ''' <summary>
    ''' Completes with MostraResultadoBarraProgresso, because this job changes records in place and
    ''' leaves no list to review.
    ''' </summary>
    Private Sub AbreProgress_IRS_QUALATIA()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("IRS_QUALATIA_" & _LogUtilizadorIP, True)
        PBar.SetTitle("IRS Tributável (Importação QUALATIA)")
        PBar.Terminou(AddressOf MostraResultadoBarraProgresso)

        Try
            PBar.RunTask(AddressOf CorrigeIRSTributavelImpQUALATIA)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub CorrigeIRSTributavelImpQUALATIA()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        Dim ser As New InovarServices.Pessoal.AuxiliosServiceNew
        ' Updates salaries for the stored year and passes the user's IP text, as the document
        ' import does when saving.
        ser.UpdateVencimentos_IRSTributavel_Importacoes(_AnoVenc, _LogUtilizadorIP, progresso)

    End Sub

#End Region

#Region "Retificar CGA - Cod. 58 c/ decimais"
    ''' <summary>
    ''' This job uses its own list field, _LdtoVencimentosCGA58, so it does not disturb the shared
    ''' recalculation list.
    ''' </summary>
    Private Sub btCGA_Codigo58_Click(sender As Object, e As EventArgs) Handles btCGA_Codigo58.Click
        _LdtoVencimentosCGA58.Clear()
        AbreProgress_CGA58()
    End Sub
    Private Sub AbreProgress_CGA58()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("RETIFCGA58_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Retificar CGA cod. 58")
        PBar.Terminou(AddressOf AbreJanela_CGA58)
        Try
            PBar.RunTask(AddressOf Recalcula_CGA58)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub Recalcula_CGA58()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        ' Loads salaries with 2023 and 1 into the CGA list read by AbreJanela_CGA58.
        _LdtoVencimentosCGA58 = New InovarServices.Pessoal.AuxiliosServiceNew().GetVencimentosCGA_Cod58_Decimais(_IDEscola, 2023, 1, progresso)

    End Sub
    Private Sub AbreJanela_CGA58()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JRecalculaVencCGA_Cod58
        ' The window receives the same 2023 and 1 used by the worker.
        jan.PopulateForm(2023, 1, _LdtoVencimentosCGA58)
        jan.ShowDialog()
    End Sub
#End Region

#Region "RE-Calculo Vencimentos DL 26/2023"

    ''' <summary>
    ''' Clears the shared list, then starts the DL 26-B/2023 recalculation.
    ''' </summary>
    Private Sub btRecalcularVencimentos_DL26B_Click(sender As Object, e As EventArgs) Handles btRecalcularVencimentos_DL26B.Click
        _LdtoVencimentosRecalcular.Clear()
        AbreProgressRecalculo_RecalVenc_DL26B()
    End Sub
    Private Sub AbreProgressRecalculo_RecalVenc_DL26B()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("RECAL_VENCIMENTOS_DL_26B" & _LogUtilizadorIP, True)
        PBar.SetTitle("Recalculo Vencimentos - Dec. Lei 26-B/2023")
        PBar.Terminou(AddressOf AbreJanelaRecalculo__RecalVenc_DL26B)
        Try
            PBar.RunTask(AddressOf RecalVenc_DL26B)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub RecalVenc_DL26B()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        ' Calls the recalculation service with 2023, 1, 4, 5, both flags True, a description, the
        ' code list 1, 4, 21, 22, 23, 34 and 0.01.
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().Recalcula_Vencimentos(_IDEscola, 2023, 1, 4, 5, "", True, True, "Aux Recal Venc - Dec. Lei 26-B/2023", progresso,
                                                                                                            {1, 4, 21, 22, 23, 34}.ToList, 0.01, False, 0, "", 0)
    End Sub
    Private Sub AbreJanelaRecalculo__RecalVenc_DL26B()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JRecalculaVencimentosFixo
        ' Opens the fixed-value window with 2023 and 5, the last number given to the service.
        jan.PopulateForm(2023, 5, _LdtoVencimentosRecalcular, UCase("Recalculo Vencimentos - Dec. Lei 26-B/2023"), "Dec. Lei 26-B/2023")
        jan.ShowDialog()
    End Sub
#End Region

#Region "Validar Vencimentos DL 26/2023"
    ''' <summary>
    ''' Validation writes to the same shared list as the DL 26-B recalculation, so running it
    ''' replaces any recalculation results still in that list.
    ''' </summary>
    Private Sub btValidarVencimentos_DL26B_Click(sender As Object, e As EventArgs) Handles btValidarVencimentos_DL26B.Click
        _LdtoVencimentosRecalcular.Clear()
        AbreProgressValidar_RecalVenc_DL26B()
    End Sub
    Private Sub AbreProgressValidar_RecalVenc_DL26B()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("VALIDAR_VENCIMENTOS_DL_26B" & _LogUtilizadorIP, True)
        PBar.SetTitle("Validar Vencimentos - Dec. Lei 26-B/2023")
        PBar.Terminou(AddressOf AbreJanelaValidar__RecalVenc_DL26B)
        Try
            PBar.RunTask(AddressOf ValidarVenc_DL26B)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub ValidarVenc_DL26B()
        Dim progresso As New InovarMais.Core.Shared.ProgressReporter
        progresso.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progresso.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        ' Passes the same values as RecalVenc_DL26B through 0.01, then True, 0 and False.
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().Validar_RecalVenc_DL26B(_IDEscola, 2023, 1, 4, 5, "", True, True, "Aux Recal Venc - Dec. Lei 26-B/2023", progresso,
                                                                                                            {1, 4, 21, 22, 23, 34}.ToList, 0.01, True, 0, False)

    End Sub

    ''' <summary>
    ''' Opens the validation window with 2023 and 5 and its own title and label.
    ''' </summary>
    Private Sub AbreJanelaValidar__RecalVenc_DL26B()
        If Trim(_ErroBarraProgresso) <> "" Then
            utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS") : Exit Sub
        End If
        Dim jan As New JValidarVencDL26B
        jan.PopulateForm(2023, 5, _LdtoVencimentosRecalcular, UCase("Validar Vencimentos - Dec. Lei 26-B/2023"), "Val. Dec. Lei 26-B/2023")
        jan.ShowDialog()
    End Sub
#End Region

#Region "re-calculo CGA"

    ''' <summary>
    ''' Clears the CGA recalculation list, then calls AbreProgress_RecalculoCGA.
    ''' </summary>
    Private Sub btRecalcularCGA_Click(sender As Object, e As EventArgs) Handles btRecalcularCGA.Click
        _LdtoVencimentosRecalcularCGA.Clear()
        AbreProgress_RecalculoCGA()
    End Sub

#End Region

End Class
