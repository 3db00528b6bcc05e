Imports i9.Services
Imports ServiceStack
Imports Gizmox.WebGUI.Forms
Imports System.Data.SqlClient
Imports System.Drawing
Imports PessoalDashboard
Imports Relatorios.Pessoal
Imports InovarMais.Core.Web
Imports InovarDal
Imports InovarServices
Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarServices.Pessoal.AuxiliosService
Imports InovarServices.DALDTOs
Partial Public Class MenuCGA
    Inherits UserControlBase
    Implements InovarServices.IConfigureAccess

    Public Delegate Sub PessoalSelecionadoChangedEventHandler(ByVal IDFuncionario As Integer)

    ''' <summary>
    ''' Clicking toggles the error filter. Filtering removes the rows that have no errors straight
    ''' from DGFicheirosCGA.Rows, not from a data source, so the grid itself holds the filtered
    ''' state until it is reloaded.
    ''' </summary>
    Private Sub btErros_Click(sender As Object, e As EventArgs) Handles btErros.Click
        Me.Cursor = Cursors.WaitCursor
        If btErros.Text = "E" Then

            Dim DGVlist As New List(Of DataGridViewRow)
            For Each DGVRow As DataGridViewRow In DGFicheirosCGA.Rows
                ' A row is kept when any one of the three value cells is red, so the error filter
                ' relies on red text being set only on values with errors.
                If DGVRow.Cells(Me.dgtRemuneracao.Name).Style.ForeColor <> Color.Red And
                DGVRow.Cells(Me.dgtQuota.Name).Style.ForeColor <> Color.Red And
                DGVRow.Cells(Me.dgtContribuicao.Name).Style.ForeColor <> Color.Red Then
                    DGVlist.Add(DGVRow)
                End If
            Next

            ' Rows are collected first and removed afterwards, because removing rows while looping
            ' over DGFicheirosCGA.Rows would change the collection being enumerated.
            For index = 0 To DGVlist.Count - 1
                Me.DGFicheirosCGA.Rows.Remove(DGVlist(index))
            Next

            ' The grid is refreshed once, after all the removals, rather than after each row.
            Me.DGFicheirosCGA.Update()

            ToolTip1.SetToolTip(btErros, "Anular Filtro de Erros")
            ' The button text holds the filter state: "E" means all rows are shown, and "T" means
            ' only rows with errors are shown.
            btErros.Text = "T"
            ' Blue marks the filter as active. The else branch turns the button red again when the
            ' full list is restored.
            btErros.ForeColor = Color.FromArgb(36, 152, 181)
        Else
            ' Hidden rows are not kept, so clearing the filter has to reload the grid.
            PreencheGridFicheiro()
            ToolTip1.SetToolTip(btErros, "Filtrar Erros")
            btErros.Text = "E"
            btErros.ForeColor = Color.Red
        End If


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbNumCGA_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNumCGA.SelectedValueChanged
        ' Inicio blocks reloads while the combos are being filled. Tag holds the last value
        ' handled, so choosing the same value again or setting it from code does not query twice.
        If Not Inicio AndAlso Me.cmbNumCGA.SelectedItem IsNot Nothing AndAlso CStr(Me.cmbNumCGA.Tag) <> CStr(Me.cmbNumCGA.SelectedValue) Then
            Me.cmbNumCGA.Tag = Me.cmbNumCGA.SelectedValue
            Dim FF As Integer = 0
            Dim Nome As Integer = 0
            Dim Codigo As String = ""
            Dim NumCGA As String = ""
            Dim DataEfeito As String = ""
            ' Criteria with no selection are passed as 0 or an empty string.
            If Me.cmbNumCGA.SelectedItem IsNot Nothing Then
                NumCGA = CStr(Me.cmbNumCGA.SelectedValue)
            End If
            If Me.cmbDataEfeito.SelectedItem IsNot Nothing Then
                DataEfeito = CStr(Me.cmbDataEfeito.SelectedValue)
            End If
            If Me.cmbCodigo.SelectedItem IsNot Nothing Then
                Codigo = CStr(Me.cmbCodigo.SelectedValue)
            End If
            If Me.cmbFF.SelectedItem IsNot Nothing Then
                FF = CInt(Me.cmbFF.SelectedValue)
            End If
            If Me.cmbNome.SelectedItem IsNot Nothing Then
                Nome = CInt(Me.cmbNome.SelectedValue)
            End If
            ' Every active criterion is sent together, so changing one filter keeps the others in
            ' force.
            PreencheGridFicheiro(Nome, Codigo, CStr(Me.cmbMovimento.SelectedValue), FF, NumCGA, DataEfeito)
        End If
    End Sub

    Private Sub cmbDataEfeito_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDataEfeito.SelectedValueChanged
        ' This follows the same rules as cmbNumCGA: Inicio, the Tag check, and all criteria passed
        ' together.
        If Not Inicio AndAlso Me.cmbDataEfeito.SelectedItem IsNot Nothing AndAlso CStr(Me.cmbDataEfeito.Tag) <> CStr(Me.cmbDataEfeito.SelectedValue) Then
            Me.cmbDataEfeito.Tag = Me.cmbDataEfeito.SelectedValue
            Dim FF As Integer = 0
            Dim Nome As Integer = 0
            Dim Codigo As String = ""
            Dim NumCGA As String = ""
            Dim DataEfeito As String = ""
            If Me.cmbNumCGA.SelectedItem IsNot Nothing Then
                NumCGA = CStr(Me.cmbNumCGA.SelectedValue)
            End If
            If Me.cmbDataEfeito.SelectedItem IsNot Nothing Then
                DataEfeito = CStr(Me.cmbDataEfeito.SelectedValue)
            End If
            If Me.cmbCodigo.SelectedItem IsNot Nothing Then
                Codigo = CStr(Me.cmbCodigo.SelectedValue)
            End If
            If Me.cmbFF.SelectedItem IsNot Nothing Then
                FF = CInt(Me.cmbFF.SelectedValue)
            End If
            If Me.cmbNome.SelectedItem IsNot Nothing Then
                Nome = CInt(Me.cmbNome.SelectedValue)
            End If
            PreencheGridFicheiro(Nome, Codigo, CStr(Me.cmbMovimento.SelectedValue), FF, NumCGA, DataEfeito)
        End If
    End Sub

    ''' <summary>
    ''' Sets confp from the user's access profile, then shows the generate and recalculate buttons
    ''' according to its create and edit flags.
    ''' </summary>
    Private Sub DefineAcesso()

        If UserHelper.TipoUtilizadorProgramaInovar Then
            ' Program users get a profile built here with fixed permission flags, not one looked
            ' up from their access profiles.
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False)
        Else
            ' The profile is matched on both the parent menu group and this screen's descriptive
            ' name.
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x As configuracaodeAcesso) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)
        End If

        Me.btGerarFicheiro.Visible = (confp.PCriar)
        ' Recalculating needs create or edit permission, while generating the file needs create
        ' permission.
        Me.btRecalcular.Visible = (confp.PCriar OrElse confp.PEditar)
    End Sub


    ''' <summary>
    ''' Only asks for confirmation here. The codes are placed by ColocaCodigos00.
    ''' </summary>
    Private Sub btCodigos00Setembro2014_Click(sender As Object, e As EventArgs) Handles btCodigos00Setembro2014.Click
        Dim My = New MyYesOrNoMessageBox
        My.TituloMensagem = "Códigos '00'"
        My.ConteudoMensagem = "Colocar Códigos '00'?"
        ' ColocaCodigos00 runs only when the user answers yes.
        AddHandler My.BotaoSimClicked, AddressOf ColocaCodigos00
        My.ShowDialog()
    End Sub

    Private Sub ColocaCodigos00()
        Dim Serv As New InovarServices.Pessoal.AuxiliosService
        Me.Cursor = Cursors.WaitCursor
        ' The service call takes only the user log string, not the selected year or month. Only
        ' the reload that follows uses the selection.
        Serv.CreateCodigoCGA00_Outubro2014(UserHelper.LogUtilizadorIP)
        ' The list for the selected year and month is reloaded so the new codes show.
        PreencheCGA(Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the monthly notes list filtered to the "CGA" area, with the state preset to
    ''' PorDefinir.
    ''' </summary>
    Private Sub btNotasMensais_Click(sender As Object, e As EventArgs) Handles btNotasMensais.Click

        Dim Frm = New Pessoal.JListarNotasMensais
        Frm.PopulateForm(New InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados("CGA", Nothing, Nothing) With {.Estado = InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados.EstadoAtual.PorDefinir})
        Frm.ShowDialog()

    End Sub

    Private Sub btnFolhaVencimentosGuia_Click(sender As Object, e As EventArgs) Handles btnFolhaVencimentosGuia.Click
        Using frm As New JFolhaVencimentosGuia
            ' The values come from FichCGA as last loaded on this screen.
            frm.Populate(Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, True, FichCGA.FicheiroCGA_Valores, Nothing)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub DGFicheirosCGA_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFicheirosCGA.CellClick
        ' Row index -1 is the header, so header clicks raise nothing. Each row's Tag holds its
        ' DTOLinhaFicheiroCGA, so the employee ID comes from the DTO rather than from a cell.
        If e.RowIndex <> -1 Then RaiseEvent PessoalSelecionadoChanged(CType(DGFicheirosCGA.Rows(e.RowIndex).Tag, DTOLinhaFicheiroCGA).FK_Pessoal)
    End Sub

    ''' <summary>
    ''' Opens the line editor with the selected year and month and the current file's PK. A locked
    ''' window locks the editor's data too. After a save, the editor calls GravouJanelaFicheiro
    ''' through its GravouDados event.
    ''' </summary>
    Private Sub AbreLinha(Linha As DTOLinhaFicheiroCGA)
        Dim F As New JCGA With {.AnoVencimento = CInt(cmbAno.SelectedValue), .MesVencimento = CInt(cmbMes.SelectedValue), .linhaFicheiro = Linha, .pkFicheiroCGA = FichCGA.PK_FicheiroCGA}
        If BloquearJanela Then F.BloquearDados()
        AddHandler F.GravouDados, AddressOf GravouJanelaFicheiro
        F.PopulateForm()
        F.ShowDialog()
    End Sub

    Private Sub DGFicheirosCGA_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFicheirosCGA.CellDoubleClick
        ' Uses the current row rather than the clicked index. Nothing opens when no row is
        ' current.
        If DGFicheirosCGA.CurrentRow IsNot Nothing Then AbreLinha(CType(DGFicheirosCGA.CurrentRow.Tag, DTOLinhaFicheiroCGA))
    End Sub

    ''' <summary>
    ''' Runs after the line editor saves. It records an automatic CGA note, for example "Linha
    ''' alterada, código: X, remuneração: 1234.50", with the line's quota as the amount. It then
    ''' makes sure the line is in the in-memory list and redraws the grid.
    ''' </summary>
    Private Sub GravouJanelaFicheiro(NovoRegisto As Boolean, L As DTOLinhaFicheiroCGA)
        Dim Txt = String.Format("Linha {0}, código: {1}, remuneração: {2}", If(NovoRegisto, "adicionada", "alterada"), L.Codigo_Situacao, L.Remuneracao_Final.ToString("0.00"))
        Dim nota As New DALDTOsPESSOAL.DTONotasMensais(0, L.FK_Pessoal, L.Nome_Beneficiario, L.Numero_Processo.ToString, "CGA", Txt, L.Quota_Final, cmbMes.SelectedValue, Nothing, DALDTOsPESSOAL.DTONotasMensais.Tipo.Automatica, True)
        Call New NotasMensaisService().SaveNotaMensal(UserHelper.IDDaEscola, cmbAno.SelectedValue, nota, UserHelper.LogUtilizadorIP)
        ' The line the editor was given is the same object that sits in the list. An edited line
        ' is therefore found and not added twice, while a new manual line is appended.
        If Not FichCGA.FicheiroCGA_Valores.Contains(L) Then FichCGA.FicheiroCGA_Valores.Add(L)
        PreencheGridFicheiro()
    End Sub

    ''' <summary>
    ''' Only checks that a row is current and asks for confirmation. The deletion itself runs in
    ''' ApagaRegisto after the user answers yes.
    ''' </summary>
    Private Sub btApagarFicheiroCGA_Click(sender As Object, e As EventArgs) Handles btApagarFicheiroCGA.Click
        If DGFicheirosCGA.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
            Exit Sub
        End If
        Dim JYesNo As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Registo", .ConteudoMensagem = "Apagar o registo seleccionado?"}
        AddHandler JYesNo.BotaoSimClicked, AddressOf ApagaRegisto
        JYesNo.ShowDialog()
    End Sub

    Private Sub ApagaRegisto()
        Cursor = Cursors.WaitCursor
        ' Reads the line from the current row's Tag. The row must still be current when the
        ' confirmation is answered.
        Dim L As DTOLinhaFicheiroCGA = CType(DGFicheirosCGA.CurrentRow.Tag, DTOLinhaFicheiroCGA)
        ' The user name built from the caller IP is used for both the deletion and its note,
        ' whereas GravouJanelaFicheiro logs with LogUtilizadorIP.
        Dim Utilizador = Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context))
        ServicoCGA.ApagaLinhaFicheiroCGA(L.PK_FicheiroCGAValor, Utilizador)
        ' The note carries the quota negated, so 50.00 is recorded as -50.00, whereas saving a
        ' line records it as positive.
        Dim nota As New DALDTOsPESSOAL.DTONotasMensais(0, L.FK_Pessoal, L.Nome_Beneficiario, L.Numero_Processo.ToString, "CGA", String.Format("Linha apagada, código: {0}, remuneração: {1}", L.Codigo_Situacao, L.Remuneracao_Final.ToString("0.00")),
                                        -L.Quota_Final, cmbMes.SelectedValue, Nothing, DALDTOsPESSOAL.DTONotasMensais.Tipo.Automatica, True)
        Call New NotasMensaisService().SaveNotaMensal(UserHelper.IDDaEscola, cmbAno.SelectedValue, nota, Utilizador)
        ' The line is removed from the in-memory list as well, so the grid redraw and the later
        ' file generation no longer see it.
        FichCGA.FicheiroCGA_Valores.Remove(L)
        PreencheGridFicheiro()
        ' The sheet discount totals are recalculated for the selected year and month after the
        ' removal.
        PreencheDescontosFolhas(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        Cursor = Cursors.Default
    End Sub

    Private Sub btGerarFicheiro_Click(sender As Object, e As EventArgs) Handles btGerarFicheiro.Click
        ' Generating needs a year, a month and a saved file. PK 0 means the file has not been
        ' saved yet.
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichCGA Is Nothing OrElse FichCGA.PK_FicheiroCGA = 0 Then
            Utils.MostraMessageBox("Gerar Ficheiro para a CGA", "Não é possível gerar o ficheiro")
            Exit Sub
        End If
        Dim dt As New DataTable
        ' The error table collects one row per problem found, so a line can appear under more than
        ' one type.
        dt.Columns.Add("Tipo", GetType(String)) : dt.Columns.Add("Processo", GetType(Integer)) : dt.Columns.Add("Nome", GetType(String)) : dt.Columns.Add("Observacoes", GetType(String))
        For Each L In FichCGA.FicheiroCGA_Valores
            ' A CGA number of 0 is treated as missing.
            If L.Numero_CGA = 0 Then dt.Rows.Add("Beneficiários sem Número da CGA", L.Numero_Processo, L.Nome_Beneficiario, "")
            If L.Quota_Final < 0 OrElse L.Contribuicao_Final < 0 OrElse L.Remuneracao_Final < 0 Then dt.Rows.Add("Beneficiários com Valores Negativos", L.Numero_Processo, L.Nome_Beneficiario, "")
            ' A number is flagged as repeated only when another line belonging to a different
            ' employee has it. Two lines of the same employee sharing a number are not flagged.
            ' For example, if employees 10 and 11 both have number 5, each of their lines gets one
            ' row.
            If L.Numero_CGA <> 0 AndAlso FichCGA.FicheiroCGA_Valores.Any(Function(x) x IsNot L AndAlso x.Numero_CGA = L.Numero_CGA AndAlso x.FK_Pessoal <> L.FK_Pessoal) Then
                dt.Rows.Add("Beneficiários com Número da CGA Repetido", L.Numero_Processo, L.Nome_Beneficiario, CStr(L.Numero_CGA))
            End If
        Next
        ' If any problem was found, the error report is sent as a PDF and the file dialog does not
        ' open.
        If dt.Rows.Count <> 0 Then
            Using rpt As New PE069_Relatorio_ErrosFicheiroCGA
                rpt.Database.Tables(0).SetDataSource(dt)
                SendFile(rpt.ExportToStream(CrystalReportsExtensions.CrystalReportsExtensions.ToCrystalFormat(InovarMais.Core.[Shared].DownloadContentType.Pdf)), "ErrosFicheiroCGA.pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
            End Using
            Exit Sub
        End If
        ' The month name passed to the dialog is the combo's display text, not its value.
        Dim F As New JFicheiroCGA With {.AnoVencimento = CInt(cmbAno.SelectedValue), .MesVencimento = CInt(cmbMes.SelectedValue), .NomeMesVencimento = cmbMes.GetItemText(cmbMes.SelectedItem), .FicheiroCGA = FichCGA}
        F.PopulateForm()
        F.ShowDialog()
    End Sub

    Private Sub btNovoFicheiroCGA_Click(sender As Object, e As EventArgs) Handles btNovoFicheiroCGA.Click
        ' New lines can be added only to a file that has already been saved.
        If FichCGA Is Nothing OrElse FichCGA.PK_FicheiroCGA = 0 Then
            Utils.MostraMessageBox("Nova Linha", "Não é possivel acrescentar registos (Ficheiro não gravado)")
            Exit Sub
        End If
        ' A new line starts as a manual record with 30 days. It enters the list only if the editor
        ' saves it.
        AbreLinha(New DTOLinhaFicheiroCGA With {.Registo_Manual = True, .Numero_Dias = 30})
    End Sub

    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        ' Unlike generating, recalculating accepts a file whose PK is 0.
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichCGA Is Nothing Then
            Utils.MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub
        End If
        Dim JYesNo As New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular", .ConteudoMensagem = "Recalcular Ficheiro para a CGA?" & vbNewLine & vbNewLine & " - Ao recalcular irá eliminar os dados já gravados"}
        AddHandler JYesNo.BotaoSimClicked, AddressOf RecalculaValores
        JYesNo.ShowDialog()
    End Sub

    ''' <summary>
    ''' The steps run in this order: the saved file is deleted, the month is reloaded through
    ''' PreencheCGA, and then the month's CGA notes are cleared.
    ''' </summary>
    Private Sub RecalculaValores()
        Cursor = Cursors.WaitCursor
        ServicoCGA.ApagaFicheiroCGA(FichCGA.PK_FicheiroCGA, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
        PreencheCGA(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        Call New NotasMensaisService().ApagarNotasMensais(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "CGA", True)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One handler serves four filter combos and keeps the same Inicio and Tag rules as the other
    ''' filter handlers. V turns an unselected combo into "". Val("") is 0, so CInt gives 0 for the
    ''' FF and Nome criteria, which are the same defaults the cmbNumCGA handler uses.
    ''' </summary>
    Private Sub Filtros_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbCodigo.SelectedValueChanged, cmbFF.SelectedValueChanged, cmbMovimento.SelectedValueChanged, cmbNome.SelectedValueChanged
        Dim cmb = CType(sender, ComboBox)
        If Inicio OrElse cmb.SelectedItem Is Nothing OrElse CStr(cmb.Tag) = CStr(cmb.SelectedValue) Then Exit Sub
        cmb.Tag = cmb.SelectedValue
        Dim V = Function(c As ComboBox) If(c.SelectedItem Is Nothing, "", CStr(c.SelectedValue))
        ' Every criterion is read again on each change, so the filters the user has chosen add up
        ' instead of replacing one another.
        PreencheGridFicheiro(CInt(Val(V(cmbNome))), V(cmbCodigo), V(cmbMovimento), CInt(Val(V(cmbFF))), V(cmbNumCGA), V(cmbDataEfeito))
    End Sub

End Class
