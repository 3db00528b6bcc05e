' Lists the staff of the session's civil year in a grid, lets the user tick rows, and exports the
' ticked staff as a zipped municipality package, a Medidata spreadsheet, a zipped holiday map (PDF
' plus XLS), a holiday CSV or an absences spreadsheet. The municipality and Medidata exports run
' in two steps. The click handler fills the shared fields _LPK, _DictExp, _AnoExportacao and
' _NomeEscola, then StartAsyncTask runs a generator followed by a completion method. The generator
' records any exception in _ErroBarraProgresso, and the completion method checks that text before
' sending anything. The other exports run entirely inside their click handlers.
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Server.Domain
Imports i9.Application.Exports
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports InovarMais.Utilizadores.Attributes
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports TaskBarEx

Partial Public Class MenuFuncionariosMunicipios
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Year taken from the session when an export is started, so the background generators read
    ''' this captured value instead of the session.
    ''' </summary>
    Private _AnoExportacao As Integer

    ''' <summary>
    ''' A row is shown when it passes both filters: active, or chkInativos ticked; and chkAbonados
    ''' unticked, or _CampoExtra2 true. For example, an inactive employee with chkInativos unticked
    ''' is skipped whatever chkAbonados says.
    ''' </summary>
    Private Sub PreencheFuncionarios()
        'Funcionarios
        Cursor = Cursors.WaitCursor
        ' The grid is cleared first, so each call rebuilds it from a fresh service list instead of
        ' adding to the old rows.
        DGFuncionarios.Clear()
        _LFunc = sMun.GetListaPessoalExportar(UserHelper.AnoCivilAtivoNaSessao)
        For Each Xfuncionario In _LFunc
            Dim CampoExtra2 As Boolean = Xfuncionario._CampoExtra2
            If (chkInativos.Checked = True OrElse Xfuncionario._FuncionarioAtivo = True) Then
                If (chkAbonados.Checked = False OrElse CampoExtra2 = True) Then
                    ' The fourth cell is filled from Campo_Extra converted to Boolean, so a row
                    ' can arrive already ticked or unticked.
                    DGFuncionarios.Rows.Add(Xfuncionario.NumProcesso, Xfuncionario.Docente, Xfuncionario.Nome, CBool(Xfuncionario.Campo_Extra))
                    Dim MyNewRow As DataGridViewRow = DGFuncionarios.LastRow
                    ' Every exporting handler reads PK_Pessoal back through this Tag, so each grid
                    ' row must carry its DTO.
                    MyNewRow.Tag = Xfuncionario
                    ' Inactive employees are only visible when chkInativos is ticked, and they are
                    ' shown in white on orange so they stand out.
                    If Not Xfuncionario._FuncionarioAtivo Then
                        MyNewRow.DefaultCellStyle.BackColor = Color.Orange
                        MyNewRow.DefaultCellStyle.ForeColor = Color.White
                    End If
                End If
            End If
        Next
        ' Sorting by name happens once, after all rows are added; each row's Tag moves with it, so
        ' the DTO links stay correct.
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the grid first, then caches the user's IP and the decimal separator for later use. The
    ''' absence-export controls are made visible for program-level users or for schools where
    ''' Escola_MunicipioOAZ is false. Otherwise they keep their designer state.
    ''' </summary>
    Public Sub PopulateForm()
        PreencheFuncionarios()
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _SeparadorDecimal = InovarServices.GLOBAL_.UtilService.DaCaracterSeparadorDecimal
        If UserHelper.TipoUtilizadorProgramaInovar Then
            lblTotalFuncionarios.Visible = True
            lblTotalFuncionariosAte.Visible = True
            txtDataInicioOutros.Visible = True
            txtDataFimOutros.Visible = True
            btListagemFaltas.Visible = True
        Else
            If Not UserHelper.Escola_MunicipioOAZ Then
                lblTotalFuncionarios.Visible = True
                lblTotalFuncionariosAte.Visible = True
                txtDataInicioOutros.Visible = True
                txtDataFimOutros.Visible = True
                btListagemFaltas.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds two collections from every displayed row: _LPK holds only the ticked PKs, and
    ''' _DictExp maps every row's PK to CInt of its tick. In VB, CInt(True) is -1, so a ticked row
    ''' stores -1 and an unticked one stores 0.
    ''' </summary>
    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click

        'Exportacao Municipio
        _LPK.Clear()
        _DictExp.Clear()
        For Each YRow As DataGridViewRow In DGFuncionarios.Rows
            Dim YFunc As DTOListaPessoal = YRow.Tag
            If CBool(YRow.Cells(dgtExpImp.Name).Value) = True Then
                _LPK.Add(YFunc.PK_Pessoal)
            End If
            ' Dictionary.Add throws an ArgumentException if the same PK_Pessoal appears on two
            ' rows.
            _DictExp.Add(YFunc.PK_Pessoal, CInt(CBool(YRow.Cells(dgtExpImp.Name).Value)))
        Next

        ' With nothing ticked, the method stops here, before any folder is created or any task is
        ' started.
        If _LPK.Count = 0 Then
            MostraMessageBox("Exportação", "Não selecionou nenhum Funcionário")
            Exit Sub
        End If

        _ErroBarraProgresso = ""
        ' Spaces become underscores in folder and zip names, so "Escola Sec Norte" becomes
        ' "Escola_Sec_Norte".
        _NomeEscola = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
        _PathRoot = GetPhysicalWebPathPastaTemporaria(Me, 0)
        _AnoExportacao = UserHelper.AnoCivilAtivoNaSessao

        ' An existing folder is reused, so any files already in it are later zipped and deleted
        ' along with the new ones.
        If Not My.Computer.FileSystem.DirectoryExists(_PathRoot & "/" & _NomeEscola) Then
            My.Computer.FileSystem.CreateDirectory(_PathRoot & "/" & _NomeEscola)
        End If

        ' GeraFicheirosMunicipio does the work in the background, and TerminouMunicipios runs
        ' after SetAsyncTaskAsFinished is called.
        StartAsyncTask(AddressOf GeraFicheirosMunicipio, AddressOf TerminouMunicipios, 300, "", Nothing)

    End Sub

    ''' <summary>
    ''' Writes Pessoal.xls, Pessoal_Descendentes.xls and Pessoal_Descontos.xls into the school
    ''' folder, then records the export flags. An exception at any step skips the remaining steps
    ''' and is kept as text. The Finally block always marks the task finished, so the completion
    ''' method still runs.
    ''' </summary>
    Private Sub GeraFicheirosMunicipio()
        Try
            Dim DT As New DataTable
            Dim FileName As String = ""
            'Pessoal
            DT = sMun.GetListaPessoal(_AnoExportacao, _LPK)
            FileName = _PathRoot & "/" & _NomeEscola & "/Pessoal.xls"
            Using MS As New MemoryStream()
                DT.ToExcelStream(MS)
                Using file As New FileStream(FileName, FileMode.Create)
                    ' GetBuffer returns the whole internal buffer, which can be longer than the
                    ' data, so only the bytes up to the current Position are written.
                    file.Write(MS.GetBuffer(), 0, MS.Position)
                    file.Flush()
                End Using
            End Using

            'DESCENDENTES
            DT = sMun.GetListaDescendentes(_LPK)
            FileName = _PathRoot & "/" & _NomeEscola & "/Pessoal_Descendentes.xls"
            Using MS As New MemoryStream
                DT.ToExcelStream(MS)
                Using file As New FileStream(FileName, FileMode.Create)
                    file.Write(MS.GetBuffer(), 0, MS.Position)
                    file.Flush()
                End Using
            End Using

            'DESCONTOS
            DT = sMun.GetListaDescontos(_LPK)
            FileName = _PathRoot & "/" & _NomeEscola & "/Pessoal_Descontos.xls"
            Using MS As New MemoryStream
                DT.ToExcelStream(MS)
                Using file As New FileStream(FileName, FileMode.Create)
                    file.Write(MS.GetBuffer(), 0, MS.Position)
                    file.Flush()
                End Using
            End Using

            ' Runs only after all three files have been written; any earlier failure jumps to the
            ' Catch, and the export flags stay unchanged.
            sMun.UpdateFuncionarioExportarMunicipio(_DictExp, False, _LogUtilizadorIP)

        Catch ex As Exception

            _ErroBarraProgresso = ex.ToString

        Finally

            SetAsyncTaskAsFinished()

        End Try
    End Sub

    ''' <summary>
    ''' On error, the method shows the text and returns, leaving the folder and its files in place.
    ''' Otherwise it zips the folder, sends the zip, and then deletes the zip, the files and the
    ''' folder. Any failure during cleanup is ignored.
    ''' </summary>
    Private Sub TerminouMunicipios()

        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Dim ZipName As String = _NomeEscola & ".zip"
        Dim ZipCompletePath As String = _PathRoot & "/" & ZipName
        Dim FZ As ICSharpCode.SharpZipLib.Zip.FastZip = New ICSharpCode.SharpZipLib.Zip.FastZip
        ' The recurse argument is False, so only top-level files go in. The zip is written next to
        ' the folder, not inside it, so it never includes itself.
        FZ.CreateZip(ZipCompletePath, _PathRoot & "/" & _NomeEscola, False, "")

        ' The zip is sent before the cleanup below deletes it.
        SendFile(ZipCompletePath, ZipName)

        Try
            File.Delete(ZipCompletePath)
            ' Directory.Delete without recursion needs an empty folder, which is why every file is
            ' deleted first.
            Dim TheFiles() As String = Directory.GetFiles(_PathRoot & "/" & _NomeEscola)
            For Each TheFile In TheFiles
                File.Delete(TheFile)
            Next
            Directory.Delete(_PathRoot & "/" & _NomeEscola)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the tick only on the rows currently displayed; rows hidden by the filters are
    ''' unaffected.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each Yrow As DataGridViewRow In DGFuncionarios.Rows
            Yrow.Cells(dgtExpImp.Name).Value = chkTodos.Checked
        Next
    End Sub

    ''' <summary>
    ''' Runs synchronously. It collects the ticked PKs, builds the holiday map from the first table
    ''' returned by PrintMapa086, writes it as both PDF and XLS into the school folder, zips that
    ''' folder and sends it, then cleans up. It shares the folder naming with the municipality
    ''' export.
    ''' </summary>
    Private Sub btFerias_Click(sender As Object, e As EventArgs) Handles btFerias.Click
        Cursor = Cursors.WaitCursor
        Dim ImpService As New ImpressoesService
        Dim LpkFunc As New List(Of Integer)
        For Each YRow As DataGridViewRow In DGFuncionarios.Rows
            Dim YFunc As DTOListaPessoal = YRow.Tag
            If CBool(YRow.Cells(dgtExpImp.Name).Value) = True Then
                LpkFunc.Add(YFunc.PK_Pessoal)
            End If
        Next
        ' The cursor is reset before returning, because the wait cursor was already set.
        If LpkFunc.Count = 0 Then
            Cursor = Cursors.Default
            MostraMessageBox("Exportação", "Não selecionou nenhum Funcionário")
            Exit Sub
        End If

        Dim DT As List(Of DataTable) = ImpService.PrintMapa086(UserHelper.AnoCivilAtivoNaSessao, 0, 0, LpkFunc, True, False, #1/1/1900#, #1/1/1900#, "", False)

        'Pasta Temporia
        Dim _NomeEscola As String = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
        Dim PathRoot As String = GetPhysicalWebPathPastaTemporaria(Me, 0)
        If Not My.Computer.FileSystem.DirectoryExists(PathRoot & "\" & _NomeEscola) Then
            My.Computer.FileSystem.CreateDirectory(PathRoot & "\" & _NomeEscola)
        End If

        'PDF
        Using fileA As Stream = GeraImpressao(DT.Item(0))
            System.IO.File.WriteAllBytes(PathRoot & "\" & _NomeEscola & "\MapaFerias.pdf", fileA.ToByteArray(8192))
        End Using

        'Folha de Calculo
        Dim FilePath As String = PathRoot & "\" & _NomeEscola & "\MapaFerias.xls"
        Using MS As New MemoryStream()
            DT.Item(0).ToExcelStream(MS)
            Using file As New FileStream(FilePath, FileMode.Create)
                file.Write(MS.GetBuffer(), 0, MS.Position)
                file.Flush()
            End Using
        End Using

        Dim ZipName As String = _NomeEscola & "_MapaFerias.zip"
        Dim ZipCompletePath As String = PathRoot & "\" & ZipName
        Dim FZ As ICSharpCode.SharpZipLib.Zip.FastZip = New ICSharpCode.SharpZipLib.Zip.FastZip
        ' As in TerminouMunicipios, the zip sits outside the zipped folder and only top-level
        ' files are included.
        FZ.CreateZip(ZipCompletePath, PathRoot & "\" & _NomeEscola, False, "")

        SendFile(ZipCompletePath, ZipName)

        ' Cleanup failures are swallowed, so a locked file can leave the folder behind for the
        ' next export to pick up.
        Try
            File.Delete(ZipCompletePath)
            Dim TheFiles() As String = Directory.GetFiles(PathRoot & "\" & _NomeEscola)
            For Each TheFile In TheFiles
                File.Delete(TheFile)
            Next
            Directory.Delete(PathRoot & "\" & _NomeEscola)
        Catch ex As Exception

        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Binds the logo table and school name to subreport 0, the data to the main report, and the
    ''' school's address, phone, fax and email to subreport 1. Formula text is wrapped in single
    ''' quotes so that each value is read as a string literal. The report is disposed when the Using
    ''' ends, but the exported PDF stream is returned open.
    ''' </summary>
    Private Function GeraImpressao(DT As DataTable) As Stream
        Dim Stream As Stream
        Using Report As New PE087_MapaFeriasND
            Report.Subreports.Item(0).Database.Tables.Item(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' School text passes through FazTexto before being quoted in the formula.
            Report.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.Database.Tables.Item(0).SetDataSource(DT)
            Report.DataDefinition.FormulaFields("TipoCategoria").Text = "''"
            Report.DataDefinition.FormulaFields("AnoLista").Text = "'" & UserHelper.AnoCivilAtivoNaSessao & "'"
            Report.DataDefinition.FormulaFields("Escola").Text = "''"

            Report.Subreports.Item(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE086'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            Stream = Report.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        End Using
        Return Stream
    End Function

    Private Sub btListagemFaltas_Click(sender As Object, e As EventArgs) Handles btListagemFaltas.Click
        ' An unfilled date mask gives "  -  -" or "  -  -    ", and these are rejected here along
        ' with blank text before ValidaDatasCaixas is called.
        If txtDataInicioOutros.Text = "  -  -" Or txtDataInicioOutros.Text = "  -  -    " Or Trim(txtDataInicioOutros.Text) = "" Then
            MostraMessageBox("Validação", "Data Inicio Inválida")
            txtDataInicioOutros.Focus()
            Exit Sub
        End If
        If Not ValidaDatasCaixas("Data Inicio", txtDataInicioOutros, True) Then
            txtDataInicioOutros.Focus()
            Exit Sub
        End If

        If txtDataFimOutros.Text = "  -  -" Or txtDataFimOutros.Text = "  -  -    " Or Trim(txtDataFimOutros.Text) = "" Then
            MostraMessageBox("Validação", "Data Fim Inválida")
            txtDataFimOutros.Focus()
            Exit Sub
        End If
        ' End date is checked the same way as the start date: the empty-mask test first, then
        ' ValidaDatasCaixas.
        If Not ValidaDatasCaixas("Data Fim", txtDataFimOutros, True) Then
            txtDataFimOutros.Focus()
            Exit Sub
        End If

        Dim msg As String = "Atenção!"
        msg &= vbNewLine & "Este ficheiro não serve para efeitos de Vencimentos."
        msg &= vbNewLine & vbNewLine & " - Pretende continuar ?"
        Dim MessageBoxEx As New MyYesOrNoMessageBox With {.TituloMensagem = "Ficheiro de Faltas", .ConteudoMensagem = msg}
        ' GeraFaltasDeAte runs only if the user clicks Yes in the dialog.
        AddHandler MessageBoxEx.BotaoSimClicked, AddressOf GeraFaltasDeAte
        MessageBoxEx.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs after confirmation. It collects the ticked PKs, checks the date order, writes the
    ''' absences table to a temporary XLS file, and sends it under a name that includes the school
    ''' and the end date.
    ''' </summary>
    Private Sub GeraFaltasDeAte()
        Dim LpkFunc As New List(Of Integer)
        For Each xrow As DataGridViewRow In DGFuncionarios.Rows
            Dim yFunc As DTOListaPessoal = xrow.Tag
            If CBool(xrow.Cells(dgtExpImp.Name).Value) = True Then
                LpkFunc.Add(yFunc.PK_Pessoal)
            End If
        Next

        If LpkFunc.Count = 0 Then
            MostraMessageBox("Exportação", "Não selecionou nenhum Funcionário")
            Exit Sub
        End If
        Dim Dataini As Date = CDate(txtDataInicioOutros.Text)
        Dim DataFim As Date = CDate(txtDataFimOutros.Text)
        ' Only the date parts are compared, so equal days pass. For example, a start of 10-03 and
        ' an end of 05-03 is rejected.
        If Dataini.Date > DataFim.Date Then
            MostraMessageBox("Validação", "Data não pode ser inferior a " & Dataini.ToShortDateString)
            txtDataFimOutros.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        'OK vai gerar o ficheiro
        Dim DT As DataTable = sMun.GetFaltasParaMunicipio(LpkFunc, Dataini, DataFim, chkAtualizaFaltasNormal.Checked)
        ' GetTempFileName creates a unique empty file, which the FileStream below overwrites. The
        ' download name is built separately.
        Dim FilePath As String = My.Computer.FileSystem.GetTempFileName
        Dim NomeEscola As String = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
        ' The end date goes into the download name as dd_MM_yyyy, whatever the culture's separators.
        Dim DataFIm_ As String = DataFim.ToString("dd_MM_yyyy")

        'Folha de Calculo
        Using MS As New MemoryStream()
            DT.ToExcelStream(MS)
            Using file As New FileStream(FilePath, FileMode.Create)
                file.Write(MS.GetBuffer(), 0, MS.Position)
                file.Flush()
            End Using
        End Using

        'Send File
        SendFile(FilePath, NomeEscola & "_Faltas_Ate_" & DataFIm_ & ".xls", DownloadContentType.Excel)
        Try
            File.Delete(FilePath)
        Catch ex As Exception

        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs synchronously. The service returns the CSV text, which File.WriteAllText saves as UTF-8
    ''' without a BOM into the school folder. The file is sent and then the folder is cleaned up.
    ''' </summary>
    Private Sub btFeriasCSV_Click(sender As Object, e As EventArgs) Handles btFeriasCSV.Click
        Cursor = Cursors.WaitCursor

        Dim LpkFunc As New List(Of Integer)
        For Each YRow As DataGridViewRow In DGFuncionarios.Rows
            Dim YFunc As DTOListaPessoal = YRow.Tag
            If CBool(YRow.Cells(dgtExpImp.Name).Value) = True Then
                LpkFunc.Add(YFunc.PK_Pessoal)
            End If
        Next
        ' The wait cursor is undone before the early return.
        If LpkFunc.Count = 0 Then
            Cursor = Cursors.Default
            MostraMessageBox("Exportação", "Não selecionou nenhum Funcionário")
            Exit Sub
        End If

        Dim RET As StringBuilder = sMun.GetMapaFeriasCsv(UserHelper.AnoCivilAtivoNaSessao, LpkFunc)
        'Pasta Temporia
        Dim _NomeEscola As String = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
        Dim PathRoot As String = GetPhysicalWebPathPastaTemporaria(Me, 0)
        If Not My.Computer.FileSystem.DirectoryExists(PathRoot & "\" & _NomeEscola) Then
            My.Computer.FileSystem.CreateDirectory(PathRoot & "\" & _NomeEscola)
        End If

        Dim FilePath As String = PathRoot & "\" & _NomeEscola & "\MapaFerias.csv"
        File.WriteAllText(FilePath, RET.ToString)

        SendFile(FilePath, "MapaFerias.csv", DownloadContentType.TextCSV)
        Try
            File.Delete(FilePath)
            Dim TheFiles() As String = Directory.GetFiles(PathRoot & "\" & _NomeEscola)
            For Each TheFile In TheFiles
                File.Delete(TheFile)
            Next
            Directory.Delete(PathRoot & "\" & _NomeEscola)
        Catch ex As Exception

        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFuncionarios.CellDoubleClick
        If e.RowIndex >= 0 Then
            ' Header double-clicks give RowIndex -1 and are ignored, and only the dgtNumMunicipio
            ' column opens the editor.
            If e.ColumnIndex = dgtNumMunicipio.Index Then
                Dim Func As DTOListaPessoal = DGFuncionarios.Rows(e.RowIndex).Tag
                ' Editing is allowed when Docente is blank or "0", or when the user is of the
                ' program or administrator type; otherwise the double-click does nothing.
                If Trim(Func.Docente) = "" OrElse Func.Docente = "0" OrElse UserHelper.TipoUtilizadorProgramaInovar OrElse UserHelper.TipoUtilizadorProgramaAdministrador Then
                    Dim MyForm As New JNumMunicipio
                    AddHandler MyForm.AlterouDados, AddressOf AtualizaNumMunicipio
                    MyForm.PopulateForm(Func)
                    MyForm.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Updates both the cell and the DTO in the Tag, so the new number is kept without reloading
    ''' the grid. It acts on CurrentRow, which is taken to be the row that was double-clicked.
    ''' </summary>
    Private Sub AtualizaNumMunicipio(Num As String)
        Dim MyRow As DataGridViewRow = DGFuncionarios.CurrentRow
        MyRow.Cells(dgtNumMunicipio.Name).Value = Num
        Dim Func As DTOListaPessoal = CType(MyRow.Tag, DTOListaPessoal)
        Func.Docente = Num
    End Sub

    ''' <summary>
    ''' Uses the same selection rules as btOk_Click, including -1 or 0 per row in _DictExp.
    ''' _FicheiroExcelMedidata is cleared so that a file from a previous run is never sent.
    ''' </summary>
    Private Sub btMedidata_Click(sender As Object, e As EventArgs) Handles btMedidata.Click

        'Exportacao Medidata
        _LPK.Clear()
        _DictExp.Clear()
        For Each YRow As DataGridViewRow In DGFuncionarios.Rows
            Dim YFunc As DTOListaPessoal = YRow.Tag
            If CBool(YRow.Cells(dgtExpImp.Name).Value) = True Then
                _LPK.Add(YFunc.PK_Pessoal)
            End If
            _DictExp.Add(YFunc.PK_Pessoal, CInt(CBool(YRow.Cells(dgtExpImp.Name).Value)))
        Next

        If _LPK.Count = 0 Then
            MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        _ErroBarraProgresso = ""
        _FicheiroExcelMedidata = Nothing
        _AnoExportacao = UserHelper.AnoCivilAtivoNaSessao
        _NomeEscola = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")

        ' GeraFicheiroMedidata runs in the background, and TerminouFicheiroMedidata runs once it
        ' signals completion.
        StartAsyncTask(AddressOf GeraFicheiroMedidata, AddressOf TerminouFicheiroMedidata, 300, "", Nothing)

    End Sub

    Private Sub GeraFicheiroMedidata()
        Try
            ' The year passed here is the session's civil year, read before the task starts, the
            ' same year used to fill the grid.
            Dim Listas As Tuple(Of DataTable, DataTable) = sMun.GetListaPessoalExportacao_Medidata(_AnoExportacao, _LPK)
            ' Passes both returned tables to CriaFicheiroExcelMedidata; TerminouFicheiroMedidata
            ' later sends whatever _FicheiroExcelMedidata holds.
            CriaFicheiroExcelMedidata(Listas.Item1, Listas.Item2)

            ' Export flags are recorded only when building the file did not throw.
            sMun.UpdateFuncionarioExportarMunicipio(_DictExp, False, _LogUtilizadorIP)

        Catch ex As Exception

            _ErroBarraProgresso = ex.ToString

        Finally

            SetAsyncTaskAsFinished()

        End Try
    End Sub

    ''' <summary>
    ''' On error, the method shows the text and sends nothing. Otherwise it sends
    ''' _FicheiroExcelMedidata as the school name followed by "_Medidata.xls".
    ''' </summary>
    Private Sub TerminouFicheiroMedidata()

        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Dim FileName As String = _NomeEscola & "_Medidata.xls"
        SendFile(_FicheiroExcelMedidata, FileName, DownloadContentType.Excel)
    End Sub

End Class
