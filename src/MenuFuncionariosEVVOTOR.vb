' Lists staff for the active civil year in a grid, lets the user tick which ones to export, and
' produces two downloads: a zip holding two Excel files, and a text file of absences for a date
' range. PopulateForm loads the list into _LFunc, and PreencheFuncionarios turns it into rows
' whose Tag holds each DTO, which the grid handlers read back. The Excel export runs as a
' progress-bar task. The click handler copies the selection and session values into fields,
' GeraFicheirosMunicipio fills _Result from them, and TerminouMunicipios turns _Result into the
' zip when the task ends. The absence file is built directly after a confirmation dialog.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Funcoes
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports System.Linq
Imports InovarServices.DALDTOs
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports Gizmox.WebGUI.Forms

Public Class MenuFuncionariosEVVOTOR
    Inherits UserControlBase

    Private sMun As New PessoalMunicipioEVVOTORService
    Private _LFunc As New List(Of DTOListaPessoal)
    ''' <summary>
    ''' Error text from a failed start of the export task; TerminouMunicipios shows it instead of
    ''' the files.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private _NomeEscola As String = ""
    ''' <summary>
    ''' Used only to check that at least one row is ticked.
    ''' </summary>
    Private _LPK As New List(Of Integer)
    ''' <summary>
    ''' Maps every grid row's PK_Pessoal to its tick, stored as an Integer, so True becomes -1 and
    ''' False becomes 0.
    ''' </summary>
    Private _DictExp As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Item1 is error text, empty on success; Item2 and Item3 are the bytes of the two
    ''' spreadsheets.
    ''' </summary>
    Private _Result As Tuple(Of String, Byte(), Byte()) = Nothing
    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' These values are copied from UserHelper before the task starts, and GeraFicheirosMunicipio
    ''' reads only the copies.
    ''' </summary>
    Private _LogUtilizadorIP As String = ""
    Private _Ano As Integer = 0

    ''' <summary>
    ''' Rebuilds the grid from _LFunc, so ticks changed in the grid are replaced by each DTO's
    ''' Campo_Extra value.
    ''' </summary>
    Private Sub PreencheFuncionarios()
        Cursor = Cursors.WaitCursor

        DGFuncionarios.Clear()

        For Each f As DTOListaPessoal In _LFunc
            ' Inactive staff are shown only when chkNaoAtivos is ticked, and their rows are
            ' coloured orange.
            If f._FuncionarioAtivo = True OrElse chkNaoAtivos.Checked Then ' CASO O FUNCIONAR ESTEJA ATIVO OU SE QUISER TAMBEM OS NAO ATIVOS
                Dim _Docente As String = f.E_Mail
                DGFuncionarios.Rows.Add(f.NumProcesso, _Docente, f.Nome, CBool(f.Campo_Extra))
                With DGFuncionarios.LastRow
                    .Tag = f
                    If f._FuncionarioAtivo = False Then
                        .DefaultCellStyle.BackColor = Color.Orange
                    End If
                End With
            End If
        Next

        ' Rows are sorted by name after filling, whatever order the service returned them in.
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        GetContagemFuncionarios()

        Cursor = Cursors.Default

    End Sub

    Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        Dim EscolaProfissional As Boolean = UserHelper.Escola_Talrivan

        ' PreencheFuncionarios must run after this, because it reads only _LFunc.
        _LFunc = sMun.GetListaPessoalExportar(UserHelper.AnoCivilAtivoNaSessao, EscolaProfissional)

        PreencheFuncionarios()

        Cursor = Cursors.Default
    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFuncionarios.CellDoubleClick
        ' Only a double-click on the municipality-number cell of a data row opens the editor.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgtNumMunicipio.Index Then
            Dim DTO As DTOListaPessoal = DGFuncionarios.Rows(e.RowIndex).Tag

            ' The number is editable when Docente is blank or "0", or for a
            ' TipoUtilizadorProgramaInovar user.
            If Trim(DTO.Docente) = "" OrElse DTO.Docente = "0" OrElse UserHelper.TipoUtilizadorProgramaInovar Then
                Dim jFam As New JNumMunicipio
                ' AtualizaNumMunicipio writes back to the grid's CurrentRow, so it relies on that
                ' still being the clicked row.
                AddHandler jFam.AlterouDados, AddressOf AtualizaNumMunicipio

                jFam.PopulateForm(DTO)

                jFam.ShowDialog()
            End If
        End If

    End Sub

    Private Sub AtualizaNumMunicipio(Num As String)
        Dim CurrentRow As DataGridViewRow = DGFuncionarios.CurrentRow
        CurrentRow.Cells(dgtNumMunicipio.Name).Value = Num

        ' Both Docente and E_Mail get the new number, and GeraFaltasDeAte later checks E_Mail.
        DirectCast(CurrentRow.Tag, DTOListaPessoal).Docente = Num
        DirectCast(CurrentRow.Tag, DTOListaPessoal).E_Mail = Num
    End Sub

    Private Sub btListagemFunc_Click(sender As Object, e As EventArgs) Handles btListagemFunc.Click

        _LPK.Clear()
        _DictExp.Clear()
        For Each Linha As DataGridViewRow In DGFuncionarios.Rows
            Dim DgPes As DTOListaPessoal = Linha.Tag

            If CBool(Linha.Cells(dgtExpImp.Name).Value) Then
                _LPK.Add(DgPes.PK_Pessoal)
            End If
            ' A PK_Pessoal appearing in two rows makes Add throw.
            _DictExp.Add(DgPes.PK_Pessoal, CBool(Linha.Cells(dgtExpImp.Name).Value))
        Next

        If _LPK.Count = 0 Then
            MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        _ErroBarraProgresso = ""
        ' For example, a school printed as "Escola A" gives the zip name "Escola_A.zip".
        _NomeEscola = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _Ano = UserHelper.AnoCivilPrograma


        PBar = New TaskBarEx.FrmProgressBar("Funcionarios_EVVOTOR_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Exportação funcionários")
        ' The completion callback is registered before RunTask so that it is in place when the
        ' task ends.
        PBar.Terminou(AddressOf TerminouMunicipios)

        ' The catch covers only exceptions raised by RunTask itself; errors from the build come
        ' back in _Result.Item1.
        Try
            PBar.RunTask(AddressOf GeraFicheirosMunicipio)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try

    End Sub

    Private Sub GeraFicheirosMunicipio()

        ' Forwards progress from the service to the progress-bar window.
        Dim progress As New InovarMais.Core.Shared.ProgressReporter With {
            .OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z),
            .OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)
                           }

        ' _Ano comes from AnoCivilPrograma, while the list in PopulateForm used
        ' AnoCivilAtivoNaSessao.
        _Result = New PessoalMunicipioEVVOTORService().BuildFicheirosExportacao(_Ano, _DictExp, _LogUtilizadorIP, progress)

        Dim sPessoal As New PessoalMunicipiosService()
        ' The export flag is saved for every row in _DictExp, ticked or not, after the files are
        ' built.
        sPessoal.UpdateFuncionarioExportarMunicipio(_DictExp, True, "")

    End Sub

    Private Sub TerminouMunicipios()


        ' A start error takes precedence over anything in _Result.
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        If Not _Result Is Nothing Then
            ' A non-empty Item1 means the build reported errors, so no files are sent.
            If _Result.Item1 <> "" Then
                OpenPopupErrosProgressBar(_Result.Item1, "ERROS")
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor


            Dim s As String = Date.Now.Date.To_ddmmyyyy_ZeroPadded
            Dim FicheiroPessoal As String = "V08_Entidade_" & s & ".xlsx"
            Dim FicheiroAdmin As String = "ADM_Entidade_" & s & ".xlsx"

            ' Names and streams are paired by position: Item2 becomes the V08 file and Item3 the
            ' ADM file.
            Dim Lnomes As List(Of String) = {FicheiroPessoal, FicheiroAdmin}.ToList()
            Dim Lstreams As New List(Of System.IO.Stream)

            Dim s1 As New System.IO.MemoryStream(_Result.Item2)
            Dim s2 As New System.IO.MemoryStream(_Result.Item3)
            Lstreams.Add(s1)
            Lstreams.Add(s2)

            SendFile(InovarServices.Zip.CompressStreamsToByteArray(Lstreams, Lnomes), _NomeEscola & ".zip", DownloadContentType.ExcelOpenXml)

            Cursor = Cursors.Default
        End If


    End Sub


    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each Linha As DataGridViewRow In DGFuncionarios.Rows
            ' Changes only the rows currently shown, so hidden inactive staff keep their ticks.
            Linha.Cells(dgtExpImp.Name).Value = chkTodos.Checked
        Next

        GetContagemFuncionarios()
    End Sub

    Private Sub DGFuncionarios_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGFuncionarios.CellValueChanged
        If e.ColumnIndex = dgtExpImp.Index Then GetContagemFuncionarios()
    End Sub

    Private Sub chkNaoAtivos_CheckedChanged(sender As Object, e As EventArgs) Handles chkNaoAtivos.CheckedChanged
        PreencheFuncionarios()
    End Sub

    Private Sub btListagemFaltas_Click(sender As Object, e As EventArgs) Handles btListagemFaltas.Click

        ' These texts are what the date mask shows when nothing has been typed, with or without
        ' the year part.
        If txtDataInicio.Text = "  -  -" Or txtDataInicio.Text = "  -  -    " Or Trim(txtDataInicio.Text) = "" Then
            MostraMessageBox("Validação", "Data Inicio Inválida")
            txtDataInicio.Focus()
            Exit Sub
        End If

        If Not ValidaDatasCaixas("Data Inicio", txtDataInicio, True) Then
            txtDataInicio.Focus()
            Exit Sub
        End If

        If txtDataFim.Text = "  -  -" Or txtDataFim.Text = "  -  -    " Or Trim(txtDataFim.Text) = "" Then
            MostraMessageBox("Validação", "Data Fim Inválida")
            txtDataFim.Focus()
            Exit Sub
        End If

        If Not ValidaDatasCaixas("Data Fim", txtDataFim, True) Then
            txtDataFim.Focus()
            Exit Sub
        End If

        Dim pergunta1 As New MyYesOrNoMessageBox
        pergunta1.TituloMensagem = "Ficheiro de Faltas"
        pergunta1.ConteudoMensagem = "Gerar ficheiro de faltas ?"
        ' GeraFaltasDeAte runs only if the user answers yes.
        AddHandler pergunta1.BotaoSimClicked, AddressOf GeraFaltasDeAte

        pergunta1.ShowDialog()

    End Sub

    Private Sub GeraFaltasDeAte()

        ' This local list shadows the field, so the loaded staff list is left unchanged.
        Dim _LFunc As New List(Of DTOListaPessoal)

        For Each Linha As DataGridViewRow In DGFuncionarios.Rows
            Dim s As DTOListaPessoal = Linha.Tag

            If CBool(Linha.Cells(dgtExpImp.Name).Value) = True Then ' se estiver selecionado
                _LFunc.Add(s)

                ' One ticked row with a blank E_Mail stops the whole export before the date check.
                If Trim(s.E_Mail) = "" Then
                    MostraMessageBox("Exportação", "Existe(m) funcionário(s) sem número de município.")
                    Exit Sub
                End If
            End If
        Next

        If _LFunc.Count = 0 Then
            MostraMessageBox("Exportação", "Não selecionou nenhum funcionário")
            Exit Sub
        End If

        Dim DataDe As Date = CDate(txtDataInicio.Text)
        Dim DataAte As Date = CDate(txtDataFim.Text)

        ' Equal dates are allowed; for example, 05-03 to 05-03 gives a one-day file.
        If DataDe.Date > DataAte.Date Then
            MostraMessageBox("Validação", "Data não pode ser inferior a " & DataDe.ToShortDateString & "")
            txtDataFim.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim dados As List(Of String) = sMun.GetFaltasParaMunicipio(_LFunc, DataDe, DataAte, True, chkAtualizaFaltasNormal.Checked)

        Dim NomeEscola As String = Replace(UserHelper.EscolaNomeEscolaImpressao, " ", "_")
        ' The file name is the underscored school name followed by "_Faltas_" and both dates in
        ' ToSqlDate form.
        Dim NomeFicheiro As String = "_Faltas_" & DataDe.ToSqlDate & "_" & DataAte.ToSqlDate & ".txt"
        Dim nomeCompleto As String = NomeEscola & NomeFicheiro
        ' Send file to client
        Using data As New MemoryStream
            ' Lines are joined with CRLF and written in the system's default encoding.
            Dim stream As New StreamWriter(data, System.Text.Encoding.Default)
            stream.Write(String.Join(vbCrLf, dados))
            stream.Flush()
            ' The stream is rewound so that the download reads from the start instead of from
            ' where writing stopped.
            data.Position = 0

            SendFile(data, nomeCompleto, DownloadContentType.Text)
        End Using

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Counts ticked rows across every row in the grid and shows the total.
    ''' </summary>
    Private Sub GetContagemFuncionarios()
        Dim Contagem As Integer = 0

        For Each Linha As DataGridViewRow In DGFuncionarios.Rows
            Dim Cont As Boolean = CBool(Linha.Cells(dgtExpImp.Name).Value)
            If Cont = True Then
                Contagem += 1
            End If
        Next
        lblTotal.Text = "Total de funcionários selecionados : " & Contagem
    End Sub

    Private Sub btLigacaoFaltasLORRIRIA_Click(sender As Object, e As EventArgs) Handles btLigacaoFaltasLORRIRIA.Click
        Dim jFam As New JLigacaoFaltasLORRIRIA
        jFam.PopulateForm()
        jFam.ShowDialog()
    End Sub

End Class
