' Builds the municipal export and import actions for the employees listed in DGFuncionarios, where
' a row counts as selected when its dgtExpImp cell is ticked and its Tag holds the DTOListaPessoal
' for that employee. The three absence exports (Medidata, LORRIRIA, ELO) share one path: the
' button validates two masked date boxes, asks for confirmation, and the "Sim" handler collects
' the ticked rows, calls a service for the text lines and streams them to the browser. The
' LORRIRIA entity export copies session values into fields, runs the work as a progress bar task
' and zips the result in the completion callback. The Medidata import keeps the parsed lines in
' _LFinalParaAtualizarNumMunicip until the user confirms the update.
Option Strict Off
Option Explicit On

Imports Gizmox
Imports System.Web
Imports System.IO
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Core

Partial Public Class MenuFuncionariosMunicipios
    Inherits InovarMais.Core.Web.UserControlBase


    ''' <summary>
    ''' Validates the start box before the end box, stopping at the first failure and focusing it.
    ''' Start and end are not compared here; GeraFaltasDeAteMedidata does that after the user
    ''' confirms.
    ''' </summary>
    Private Sub btListagemFaltasMedidata_Click(sender As Object, e As EventArgs) Handles btListagemFaltasMedidata.Click


        ' "  -  -" and "  -  -    " are the untouched mask in its two lengths, so an empty box is
        ' rejected before ValidaDatasCaixas is asked to parse it.
        If txtDataInicioMedidata.Text = "  -  -" Or txtDataInicioMedidata.Text = "  -  -    " Or Trim(txtDataInicioMedidata.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Data Inicio Inválida")
            txtDataInicioMedidata.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaDatasCaixas("Data Inicio", txtDataInicioMedidata, True) Then
                txtDataInicioMedidata.Focus()
                Exit Sub
            End If
        End If

        If txtDataFimMedidata.Text = "  -  -" Or txtDataFimMedidata.Text = "  -  -    " Or Trim(txtDataFimMedidata.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Data Fim Inválida")
            txtDataFimMedidata.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaDatasCaixas("Data Fim", txtDataFimMedidata, True) Then
                txtDataFimMedidata.Focus()
                Exit Sub
            End If
        End If

        ' The handler is attached before ShowDialog, so generation runs only when the yes button
        ' raises BotaoSimClicked; answering no does nothing.
        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Ficheiro de Faltas", .ConteudoMensagem = "Gerar ficheiro de faltas ?"}
        AddHandler msg.BotaoSimClicked, AddressOf GeraFaltasDeAteMedidata
        msg.ShowDialog()

    End Sub
    ''' <summary>
    ''' Runs as the confirmation handler, collects the ticked employees, checks the date order, asks
    ''' sMun for the Medidata lines and downloads them as one CSV file.
    ''' </summary>
    Private Sub GeraFaltasDeAteMedidata()

        Dim ll As New List(Of DTOListaPessoal)

        For Each r As DataGridViewRow In DGFuncionarios.Rows
            Dim dfunc As DTOListaPessoal = CType(r.Tag, DTOListaPessoal)
            ' CType on the cell value turns an empty cell into False, so unticked or never-touched
            ' rows are skipped.
            If CType(r.Cells(dgtExpImp.Name).Value, Boolean) Then
                ll.Add(dfunc)
                ' The blank-Docente check happens inside the loop, so the first ticked employee
                ' without a municipal number cancels the whole export and no file is sent.
                If Trim(dfunc.Docente) = "" Then
                    Utils.MostraMessageBox("Exportação", "Existe(m) funcionário(s) sem número de município.")
                    Exit Sub
                End If
            End If
        Next

        If ll.Count = 0 Then
            Utils.MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        ' The text was already checked by ValidaDatasCaixas, and the conversion uses the current
        ' culture's date format.
        Dim DataInicio As Date = CType(txtDataInicioMedidata.Text, Date)
        Dim DataFim As Date = CType(txtDataFimMedidata.Text, Date)

        ' Equal dates pass, so a single-day range is allowed; only an end date earlier than the
        ' start is rejected.
        If DataInicio.Date > DataFim.Date Then
            Utils.MostraMessageBox("Validação", "Data não pode ser inferior a " & DataInicio.ToShortDateString & "")
            txtDataFimMedidata.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        ' The checkbox value goes to the service unchanged, and the service returns the file
        ' contents one line per list item.
        Dim lQueries As List(Of String) = sMun.GetFaltasParaMunicipio_Medidata(ll, DataInicio, DataFim, chkAtualizaFaltasMedidata.Checked)

        Dim _NomeFic As String = ""
        ' A range inside one calendar month gets a month-name file name. For example, the 1st to
        ' the 20th of month 3 in one year gives Faltas_<code>_<month 3 name>_<year>.csv, while a
        ' range that runs into month 4 gives Faltas_<code>_<start>_<end>.csv with both dates in
        ' ToSqlDate form.
        If DataInicio.Month = DataFim.Month AndAlso DataInicio.Year = DataFim.Year Then
            _NomeFic = "Faltas_" & UserHelper.EscolaCodigoEscolaMISI & "_" & Utils.DaNomeMes(DataInicio.Month, False) & "_" & DataFim.Year & ".csv"
        Else
            _NomeFic = "Faltas_" & UserHelper.EscolaCodigoEscolaMISI & "_" & DataInicio.ToSqlDate & "_" & DataFim.ToSqlDate & ".csv"
        End If


        ' Flush pushes the writer's buffered text into _ms, and rewinding to position 0 lets
        ' SendFile read the file from its first byte. The writer uses the runtime's default
        ' encoding, so the output bytes follow that code page.
        Using _ms As New MemoryStream
            Dim _w As New StreamWriter(_ms, System.Text.Encoding.Default)
            _w.Write(String.Join(vbNewLine, lQueries))

            _w.Flush()
            _ms.Position = 0
            MyBase.SendFile(_ms, _NomeFic, Core.Shared.DownloadContentType.Csv)
        End Using

        ' The cursor is reset only here, at the end of the successful path.
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Changing either filter checkbox reloads the grid through PreencheFuncionarios.
    ''' </summary>
    Private Sub chkAbonados_CheckedChanged(sender As Object, e As EventArgs) Handles chkAbonados.CheckedChanged
        PreencheFuncionarios()
    End Sub
    Private Sub chkInativos_CheckedChanged(sender As Object, e As EventArgs) Handles chkInativos.CheckedChanged
        PreencheFuncionarios()
    End Sub


    ''' <summary>
    ''' Both collections are cleared first so selections from an earlier run are not carried over.
    ''' Each dictionary value is True, because only ticked rows are added, and a repeated PK_Pessoal
    ''' would make Dictionary.Add throw.
    ''' </summary>
    Private Sub btLORRIRIA_Click(sender As Object, e As EventArgs) Handles btLORRIRIA.Click

        _LPK.Clear()
        _DictExp.Clear()
        For Each r As DataGridViewRow In DGFuncionarios.Rows
            Dim func As DTOListaPessoal = CType(r.Tag, DTOListaPessoal)
            If CType(r.Cells(dgtExpImp.Name).Value, Boolean) Then
                _LPK.Add(func.PK_Pessoal)
                _DictExp.Add(func.PK_Pessoal, CType(r.Cells(dgtExpImp.Name).Value, Boolean))
            End If
        Next


        If _LPK.Count = 0 Then
            Utils.MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        ' Everything the task needs is copied into fields here. GeraFicheirosMunicipio_LORRIRIA reads
        ' these fields, not UserHelper.
        _ErroBarraProgresso = ""
        _NomeEscola = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _Ano = UserHelper.AnoCivilPrograma


        ' The progress bar id joins a fixed prefix with the user's IP. The completion callback is
        ' registered before RunTask starts the work.
        PBar = New TaskBarEx.FrmProgressBar("Funcionarios_LORRIRIA_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Exportação funcionários")
        PBar.Terminou(AddressOf TerminouMunicipios_LORRIRIA)
        ' Any exception raised out of RunTask is stored for TerminouMunicipios_LORRIRIA to show.
        Try
            PBar.RunTask(AddressOf GeraFicheirosMunicipio_LORRIRIA)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Runs as the progress bar task and reads only the fields set in btLORRIRIA_Click. The
    ''' reporter forwards progress and range updates to PBar. The service result is stored in
    ''' _Result for the completion callback. The export flags of the same employees are then set to
    ''' False, whether or not Item1 holds error text; an exception from BuildFicheirosExportacao
    ''' skips that update.
    ''' </summary>
    Private Sub GeraFicheirosMunicipio_LORRIRIA()
        Dim reporter = New ProgressReporter
        reporter.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        reporter.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)
        _Result = New PessoalMunicipioEVVOTORService().BuildFicheirosExportacao(_Ano, _DictExp, _LogUtilizadorIP, reporter)
        sMun.UpdateFuncionarioExportarMunicipio(_DictExp, False, _LogUtilizadorIP)
    End Sub
    ''' <summary>
    ''' Checks run in order: a captured exception, then no result, then error text in Item1. Only
    ''' when all three are clear are the two workbooks, held as byte arrays in Item2 and Item3,
    ''' zipped and sent.
    ''' </summary>
    Private Sub TerminouMunicipios_LORRIRIA()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        If _Result Is Nothing Then
            Exit Sub
        End If

        If _Result.Item1 <> "" Then
            Utils.OpenPopupErrosProgressBar(_Result.Item1, "ERROS")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Both workbook names share today's date in zero-padded day, month, year form.
        Dim _data = InovarMais.Core.Extensions.Dates.To_ddmmyyyy_ZeroPadded(Date.Now.Date)

        Dim NomeFicheiroV08 = $"V08_Entidade_{_data}.xlsx"
        Dim NomeFicheiroADM = $"ADM_Entidade_{_data}.xlsx"

        ' The names are listed in the same order as the streams added below (V08 first, then ADM),
        ' so each name matches its stream by position.
        Dim v08_adm = {NomeFicheiroV08, NomeFicheiroADM}.ToList()

        Dim lstream As New List(Of Stream)
        Dim _msv08 As New MemoryStream(_Result.Item2)
        Dim _msadm As New MemoryStream(_Result.Item3)

        lstream.Add(_msv08)
        lstream.Add(_msadm)

        Dim zip = InovarServices.Zip.CompressStreamsToByteArray(lstream, v08_adm)

        ' The archive is named after the school print name captured before the task, with spaces
        ' already replaced by underscores.
        MyBase.SendFile(zip, $"{_NomeEscola}.zip", Core.Shared.DownloadContentType.Zip)

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same validation and confirmation flow as the Medidata button, applied to the LORRIRIA date
    ''' boxes.
    ''' </summary>
    Private Sub btListagemFaltasLORRIRIA_Click(sender As Object, e As EventArgs) Handles btListagemFaltasLORRIRIA.Click

        If txtDataInicioLORRIRIA.Text = "  -  -" Or txtDataInicioLORRIRIA.Text = "  -  -    " Or Trim(txtDataInicioLORRIRIA.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Data Inicio Inválida")
            txtDataInicioLORRIRIA.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaDatasCaixas("Data Inicio", txtDataInicioLORRIRIA, True) Then
                txtDataInicioLORRIRIA.Focus()
                Exit Sub
            End If
        End If

        If txtDataFimLORRIRIA.Text = "  -  -" Or txtDataFimLORRIRIA.Text = "  -  -    " Or Trim(txtDataFimLORRIRIA.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Data Fim Inválida")
            txtDataFimLORRIRIA.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaDatasCaixas("Data Fim", txtDataFimLORRIRIA, True) Then
                txtDataFimLORRIRIA.Focus()
                Exit Sub
            End If
        End If

        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Ficheiro de Faltas", .ConteudoMensagem = "Gerar ficheiro de faltas ?"}
        AddHandler msg.BotaoSimClicked, AddressOf GeraFaltasDeAteLORRIRIA
        msg.ShowDialog()

    End Sub
    ''' <summary>
    ''' Same selection, municipal-number and date-order checks as GeraFaltasDeAteMedidata, but the
    ''' lines come from sMunLorriria and the file name is built differently.
    ''' </summary>
    Private Sub GeraFaltasDeAteLORRIRIA()

        Dim ll As New List(Of DTOListaPessoal)

        For Each r As DataGridViewRow In DGFuncionarios.Rows
            Dim dfunc As DTOListaPessoal = CType(r.Tag, DTOListaPessoal)
            If CType(r.Cells(dgtExpImp.Name).Value, Boolean) Then
                ll.Add(dfunc)
                If Trim(dfunc.Docente) = "" Then
                    Utils.MostraMessageBox("Exportação", "Existe(m) funcionário(s) sem número de município.")
                    Exit Sub
                End If
            End If
        Next

        If ll.Count = 0 Then
            Utils.MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        Dim DataInicio As Date = CType(txtDataInicioLORRIRIA.Text, Date)
        Dim DataFim As Date = CType(txtDataFimLORRIRIA.Text, Date)

        If DataInicio.Date > DataFim.Date Then
            Utils.MostraMessageBox("Validação", "Data não pode ser inferior a " & DataInicio.ToShortDateString & "")
            txtDataFimLORRIRIA.Focus()
            Exit Sub
        End If

        ' Passed to the service as False on every call from here.
        Dim AusEvsJust As Boolean = False

        Me.Cursor = Cursors.WaitCursor


        Dim lQueries As List(Of String) = sMunLorriria.GetFaltasParaMunicipio(ll, DataInicio, DataFim, AusEvsJust, chkAtualizaFaltasLORRIRIA.Checked)

        Dim _EscolaSemEspacos As String = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")

        ' LORRIRIA always uses the two-date name and a .txt extension, prefixed with the school print
        ' name with spaces replaced by underscores. For example, "Escola Sede" gives
        ' Escola_Sede_Faltas_<start>_<end>.txt. It is still sent with the Csv content type.
        Dim _NomeFicS As String = "_Faltas_" & DataInicio.ToSqlDate & "_" & DataFim.ToSqlDate & ".txt"
        Dim _NomeFic As String = _EscolaSemEspacos & _NomeFicS

        Using _ms As New MemoryStream
            Dim _w As New StreamWriter(_ms, System.Text.Encoding.Default)
            _w.Write(String.Join(vbNewLine, lQueries))

            _w.Flush()
            _ms.Position = 0
            MyBase.SendFile(_ms, _NomeFic, Core.Shared.DownloadContentType.Csv)
        End Using

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Confirmation leads to ColocaAbonadosNao, which clears the "abonado" flag on the ticked
    ''' employees.
    ''' </summary>
    Private Sub btAbonadoNao_Click(sender As Object, e As EventArgs) Handles btAbonadoNao.Click
        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Abonados na escola", .ConteudoMensagem = "Colocar funcionários assinalados como não abonados pela escola ?"}
        AddHandler msg.BotaoSimClicked, AddressOf ColocaAbonadosNao
        msg.ShowDialog()
    End Sub
    Private Sub btAbonadosSim_Click(sender As Object, e As EventArgs) Handles btAbonadosSim.Click
        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Abonados na escola", .ConteudoMensagem = "Colocar funcionários assinalados como sendo abonados pela escola ?"}
        AddHandler msg.BotaoSimClicked, AddressOf ColocaAbonadosSim
        msg.ShowDialog()
    End Sub
    Private Sub ColocaAbonadosNao()
        AlteraEstadoAbonados(False)
    End Sub
    Private Sub ColocaAbonadosSim()
        AlteraEstadoAbonados(True)
    End Sub
    ''' <summary>
    ''' Unlike the exports, this step sends only the PK_Pessoal values and does not require a
    ''' municipal number. The wait cursor is set before the rows are scanned, so the empty-selection
    ''' branch has to restore it before showing its message.
    ''' </summary>
    Private Sub AlteraEstadoAbonados(Abonado As Boolean)

        Me.Cursor = Cursors.WaitCursor

        Dim ll As New List(Of Integer)

        For Each r As DataGridViewRow In DGFuncionarios.Rows
            Dim dfunc As DTOListaPessoal = CType(r.Tag, DTOListaPessoal)
            If CType(r.Cells(dgtExpImp.Name).Value, Boolean) Then
                ll.Add(dfunc.PK_Pessoal)
            End If
        Next

        If ll.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        ' One service call updates every ticked employee to the given flag value, recording the
        ' user's IP.
        sMun.UpdateFuncionarioAbonadoEscola(ll, Abonado, UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default

        MyMsg.W("Dados atualizados")

    End Sub
    ''' <summary>
    ''' The dialog is filled by PopulateForm before it is shown.
    ''' </summary>
    Private Sub btLigacaoFaltasLORRIRIA_Click(sender As Object, e As EventArgs) Handles btLigacaoFaltasLORRIRIA.Click
        Dim Campos As New JLigacaoFaltasLORRIRIA
        Campos.PopulateForm()
        Campos.ShowDialog()
    End Sub
    ''' <summary>
    ''' The physical web path is concatenated directly with "MISI_Util\Medidata.pdf", so it has to
    ''' end with a path separator. Any failure, such as a missing file, restores the cursor and
    ''' shows the exception text.
    ''' </summary>
    Private Sub linkLMedidata_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLMedidata.LinkClicked

        Try

            Me.Cursor = Cursors.WaitCursor
            Dim _Path = Utils.GetPhysicalWebPath(Me)

            Dim path As String = _Path & "MISI_Util\Medidata.pdf"

            MyBase.SendFile(path, "Medidata.pdf", Core.Shared.DownloadContentType.Pdf)

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Erro", ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Same download pattern as the Medidata guide, serving LORRIRIA.pdf.
    ''' </summary>
    Private Sub linkLAIRC_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLAIRC.LinkClicked
        Try

            Me.Cursor = Cursors.WaitCursor
            Dim _Path = Utils.GetPhysicalWebPath(Me)

            Dim path As String = _Path & "MISI_Util\LORRIRIA.pdf"

            MyBase.SendFile(path, "LORRIRIA.pdf", Core.Shared.DownloadContentType.Pdf)

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Erro", ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' The filter is reset to CSV on each click before the dialog opens.
    ''' </summary>
    Private Sub btImportarMedidata_Click(sender As Object, e As EventArgs) Handles btImportarMedidata.Click
        OpenFileDialog1.Filter = "Ficheiros CSV|*.csv"
        OpenFileDialog1.ShowDialog()
    End Sub
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The test looks at the dialog's filter string, not at the chosen file's extension. With
        ' the filter set in btImportarMedidata_Click it contains "csv", so the file is opened.
        If OpenFileDialog1.Filter.ToString.ToLower.Contains("csv") OrElse OpenFileDialog1.Filter.ToString.ToLower.Contains("txt") Then
            Dim _op As OpenFileDialog = DirectCast(sender, OpenFileDialog)
            AbreFicheiroMedidata(_op.FileName)
        Else
            MyMsg.W("A extensão do ficheiro não é válida")
        End If
    End Sub
    ''' <summary>
    ''' Each line is split on ";". Only lines with at least four fields and a numeric second field
    ''' are kept, which drops header rows. For example, "x;123;A;B" becomes ("123", "A", "B"), and
    ''' the first field is ignored. The list is cleared first, and the user is asked to confirm only
    ''' when at least one line qualifies. Any read error is shown in the error popup.
    ''' </summary>
    Private Sub AbreFicheiroMedidata(Ficheiro As String)

        Try
            _LFinalParaAtualizarNumMunicip.Clear()
            Dim Linhas = File.ReadAllLines(Ficheiro)
            For Each linha In Linhas
                Dim v = linha.Split(";")
                If v.Length > 3 AndAlso IsNumeric(v(1)) Then
                    _LFinalParaAtualizarNumMunicip.Add(Tuple.Create(v(1), v(2), v(3)))
                End If
            Next
            If _LFinalParaAtualizarNumMunicip.Count > 0 Then
                MyMsg.YN("Atualizar o número do município dos funcionários ?", AddressOf AtualizaNumeroMunicipioMedidata)
            End If
        Catch ex As Exception
            Utils.OpenPopupErrosProgressBar(ex.ToString, "ERROS")
        End Try

    End Sub
    ''' <summary>
    ''' The service returns one message per outcome, and they are shown together in a popup before
    ''' the grid is reloaded so the new municipal numbers appear.
    ''' </summary>
    Private Sub AtualizaNumeroMunicipioMedidata()
        Me.Cursor = Cursors.WaitCursor
        Dim lerros As List(Of String) = sMun.UpdateFuncionarioNumeroMunicipio(_LFinalParaAtualizarNumMunicip, UserHelper.LogUtilizadorIP)
        Utils.OpenPopupErrosProgressBar(String.Join(vbNewLine, lerros), "RESULTADO DA OPERAÇÃO")
        PreencheFuncionarios()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same validation and confirmation flow as the other absence exports, applied to the ELO date
    ''' boxes.
    ''' </summary>
    Private Sub btListagemFaltasElo_Click(sender As Object, e As EventArgs) Handles btListagemFaltasElo.Click


        If txtDataInicioElo.Text = "  -  -" Or txtDataInicioElo.Text = "  -  -    " Or Trim(txtDataInicioElo.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Data Inicio Inválida")
            txtDataInicioElo.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaDatasCaixas("Data Inicio", txtDataInicioElo, True) Then
                txtDataInicioElo.Focus()
                Exit Sub
            End If
        End If

        If txtDataFimElo.Text = "  -  -" Or txtDataFimElo.Text = "  -  -    " Or Trim(txtDataFimElo.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Data Fim Inválida")
            txtDataFimElo.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaDatasCaixas("Data Fim", txtDataFimElo, True) Then
                txtDataFimElo.Focus()
                Exit Sub
            End If
        End If

        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Ficheiro de Faltas", .ConteudoMensagem = "Gerar ficheiro de faltas ?"}
        AddHandler msg.BotaoSimClicked, AddressOf GeraFaltasDeAteElo
        msg.ShowDialog()

    End Sub
    ''' <summary>
    ''' Same as GeraFaltasDeAteMedidata, including the file naming rule, but the lines come from
    ''' GetFaltasParaMunicipio_ELO and the ELO checkbox decides whether absences are updated.
    ''' </summary>
    Private Sub GeraFaltasDeAteElo()

        Dim ll As New List(Of DTOListaPessoal)

        For Each r As DataGridViewRow In DGFuncionarios.Rows
            Dim dfunc As DTOListaPessoal = CType(r.Tag, DTOListaPessoal)
            If CType(r.Cells(dgtExpImp.Name).Value, Boolean) Then
                ll.Add(dfunc)
                If Trim(dfunc.Docente) = "" Then
                    Utils.MostraMessageBox("Exportação", "Existe(m) funcionário(s) sem número de município.")
                    Exit Sub
                End If
            End If
        Next

        If ll.Count = 0 Then
            Utils.MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        Dim DataInicio As Date = CType(txtDataInicioElo.Text, Date)
        Dim DataFim As Date = CType(txtDataFimElo.Text, Date)

        If DataInicio.Date > DataFim.Date Then
            Utils.MostraMessageBox("Validação", "Data não pode ser inferior a " & DataInicio.ToShortDateString & "")
            txtDataFimElo.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        Dim lQueries As List(Of String) = sMun.GetFaltasParaMunicipio_ELO(ll, DataInicio, DataFim, chkAtualizaFaltasElo.Checked)

        Dim _NomeFic As String = ""
        If DataInicio.Month = DataFim.Month AndAlso DataInicio.Year = DataFim.Year Then
            _NomeFic = "Faltas_" & UserHelper.EscolaCodigoEscolaMISI & "_" & Utils.DaNomeMes(DataInicio.Month, False) & "_" & DataFim.Year & ".csv"
        Else
            _NomeFic = "Faltas_" & UserHelper.EscolaCodigoEscolaMISI & "_" & DataInicio.ToSqlDate & "_" & DataFim.ToSqlDate & ".csv"
        End If


        Using _ms As New MemoryStream
            Dim _w As New StreamWriter(_ms, System.Text.Encoding.Default)
            _w.Write(String.Join(vbNewLine, lQueries))

            _w.Flush()
            _ms.Position = 0
            MyBase.SendFile(_ms, _NomeFic, Core.Shared.DownloadContentType.Csv)
        End Using

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same download pattern as the other guides, serving Elo.pdf from MISI_Util.
    ''' </summary>
    Private Sub linkLElo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLElo.LinkClicked

        Try

            Me.Cursor = Cursors.WaitCursor
            Dim _Path = Utils.GetPhysicalWebPath(Me)

            Dim path As String = _Path & "MISI_Util\Elo.pdf"

            MyBase.SendFile(path, "Elo.pdf", Core.Shared.DownloadContentType.Pdf)

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Erro", ex.ToString)

        End Try

    End Sub
End Class
