' Handles the events of the bank transfer file screen, working on the loaded file in FichBanco and
' its Lista_Vencimentos. The year and month combos reload the salary lines, the bank combo
' refilters the grid, grid clicks report the selected person or open the line editor, and the
' buttons delete a line, recalculate the file or generate it. Each combo keeps the last value it
' handled in its Tag, so only real changes do work, and the Inicio flag turns those handlers off
' while it is true. Confirmation and password dialogs run their action only from their
' BotaoSimClicked or SenhaAceite handler.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarDal.Models
Imports InovarServices
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.CrystalReportsExtensions

Partial Public Class MenuBanco
    Inherits UserControlBase


    '-- Eventos 

    'Servicos para criar o menu pessoal


    Private Function VerificaDadosFuncionarios() As DataTable

        Cursor = Cursors.WaitCursor

        ' Returns one row per problem line, with the category in Tipo and the offending value in
        ' Observacoes. ImprimeRelatorioErros hands this table directly to the report as its data
        ' source.
        Dim dtErros As New DataTable

        dtErros.Columns.Add("Tipo", GetType(String))
        dtErros.Columns.Add("Processo", GetType(Integer))
        dtErros.Columns.Add("Nome", GetType(String))
        dtErros.Columns.Add("Observacoes", GetType(String))

        dtErros.AcceptChanges()


        For Each L As DTOLinhaFicheiroBanco In FichBanco.Lista_Vencimentos
            ' A 25-character IBAN passes on length alone, whatever its prefix. Otherwise it passes
            ' only at the standard lengths ES 24, IE 22, LT 20 or NL 18. For example, a
            ' 27-character FR IBAN leaves every group true and is flagged, while a 24-character ES
            ' IBAN is not flagged.
            If Len(L._IBANFuncionario) <> 25 Then
                If (Not L._IBANFuncionario.StartsWith("ES") OrElse Len(L._IBANFuncionario) <> 24) AndAlso (Not L._IBANFuncionario.StartsWith("IE") OrElse Len(L._IBANFuncionario) <> 22) AndAlso (Not L._IBANFuncionario.StartsWith("LT") OrElse Len(L._IBANFuncionario) <> 20) AndAlso (Not L._IBANFuncionario.StartsWith("NL") OrElse Len(L._IBANFuncionario) <> 18) Then
                    dtErros.Rows.Add("Funcionários/Docentes com IBAN inválido", L.Numero_Processo, L.Nome_Funcionario, L._IBANFuncionario)
                End If
            ElseIf Trim(L._BICSWIFTFuncionario) = "" Then
                ' The BIC checks are ElseIf branches, so they run only for 25-character IBANs. An
                ' accepted foreign IBAN never has its BIC checked.
                dtErros.Rows.Add("Funcionários/Docentes com BIC_SWIFT inválido", L.Numero_Processo, L.Nome_Funcionario, L._BICSWIFTFuncionario)
            ElseIf Trim(L._BICSWIFTFuncionario) = "ESSIPTPL" Then
                ' The ESSIPTPL BIC is flagged only when the first four characters of the NIB are
                ' "0007"; any other NIB with that BIC passes.
                If Mid(L.NIB_Funcionario, 1, 4) = "0007" Then
                    dtErros.Rows.Add("Funcionários/Docentes com BIC_SWIFT inválido '" & L._BICSWIFTFuncionario & "'", L.Numero_Processo, L.Nome_Funcionario, L._BICSWIFTFuncionario)
                End If
            End If
        Next

        Cursor = Cursors.Default

        Return dtErros
    End Function


    ''' <summary>
    ''' Fills the report's first table with the error rows. Year and month text and the school's
    ''' contact details go into formula fields as single-quoted string literals. The report is
    ''' exported to a PDF download, and the Using block disposes of it after the stream has been
    ''' sent.
    ''' </summary>
    Private Sub ImprimeRelatorioErros(ByVal DT As DataTable)

        Using R As New PE073_Relatorio_ErrosFicheiroBanco

            R.Database.Tables(0).SetDataSource(DT)
            R.DataDefinition.FormulaFields("AnoCivil").Text = "'" & cmbAno.GetItemText(cmbAno.SelectedItem) & "'"
            R.DataDefinition.FormulaFields("Mes").Text = "'" & cmbMes.GetItemText(cmbMes.SelectedItem) & "'"

            R.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'PE073'"  ' Modulo
            R.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            R.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            R.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            R.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"


            SendFile(R.ExportToStream(DownloadContentType.PdfFormat.ToCrystalFormat), "ErrosFicheiroBanco.pdf", DownloadContentType.PdfFormat)

        End Using

    End Sub

    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Not (Inicio) Then

            ' The Tag holds the last year handled, and CInt(Nothing) is 0, so the first real
            ' selection always counts as a change. Clearing the month makes the month handler
            ' exit, because SelectedItem is Nothing, so salaries are not reloaded until a month is
            ' picked again.
            If Not (cmbAno.SelectedItem Is Nothing) AndAlso CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
                LimpaRegistos()

                cmbAno.Tag = cmbAno.SelectedValue
                cmbMes.SelectedItem = Nothing
                PreencheComboMeses(cmbAno.SelectedValue)
            End If

        End If
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If Not (Inicio) Then

            ' This does nothing while cmbMes.Tag is Nothing, so the Tag must already hold a value
            ' before a month change reloads anything.
            If Not (cmbAno.SelectedItem Is Nothing) AndAlso Not (cmbMes.SelectedItem Is Nothing) AndAlso Not (cmbMes.Tag Is Nothing) Then
                If CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then
                    LimpaRegistos()

                    cmbMes.Tag = cmbMes.SelectedValue

                    PreencheVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue)

                End If
            End If

        End If
    End Sub

    Private Sub DGBancos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGBancos.CellClick
        ' A RowIndex of -1 is the header row. Each data row's Tag holds its DTOLinhaFicheiroBanco.
        If e.RowIndex <> -1 Then
            Dim L As DTOLinhaFicheiroBanco = DGBancos.Rows(e.RowIndex).Tag
            RaiseEvent PessoalSelecionadoChanged(L.FK_Pessoal)
        End If
    End Sub


    Private Sub DGBancos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGBancos.CellDoubleClick

        If Not (DGBancos.CurrentRow Is Nothing) Then
            Dim L As DTOLinhaFicheiroBanco = DGBancos.CurrentRow.Tag

            ' The editor gets the line and the file key, and is made read-only when BloquearJanela
            ' is set. Saving comes back through GravouJanelaFicheiro.
            Dim Jan As New JVencBanco
            Jan.linhaFicheiro = L
            Jan.pkFicheiroBanco = FichBanco.PK_FicheiroBanco
            If BloquearJanela Then Jan.BloquearDados()
            AddHandler Jan.GravouDados, AddressOf GravouJanelaFicheiro
            Jan.PopulateForm(cmbAno.SelectedValue, cmbMes.SelectedValue)
            Jan.ShowDialog()
        End If
    End Sub


    Private Sub GravouJanelaFicheiro(ByVal NovoRegisto As Boolean, ByVal L As DTOLinhaFicheiroBanco)
        ' When editing, the old DTO is taken from DGBancos.CurrentRow, so the grid selection must
        ' still be the row that was opened. A new record is only appended.
        If Not (NovoRegisto) Then
            'Se for para editar, despoleta o registo anterior da lista
            Dim OldLinha As DTOLinhaFicheiroBanco = DGBancos.CurrentRow.Tag
            FichBanco.Lista_Vencimentos.Remove(OldLinha)
        End If

        'Grava novo Registo

        FichBanco.Lista_Vencimentos.Add(L)

        'Reconfigura janela -- IMPORTANTE. Há uma coluna que se adiciona à tabela de encontro à definição do grid

        PreencheGridFicheiro(cmbBancos.SelectedValue, True, FichBanco.Lista_Vencimentos)

    End Sub


    Private Sub btApagarRegisto_Click(sender As Object, e As EventArgs) Handles btApagarRegisto.Click
        If DGBancos.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
            Exit Sub
        End If


        ' The delete runs only if the user clicks Yes, through ApagaRegisto.
        Dim J As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Apagar Registo",
            .ConteudoMensagem = "Apagar o registo seleccionado?"
        }
        AddHandler J.BotaoSimClicked, AddressOf ApagaRegisto

        J.ShowDialog()
    End Sub

    Private Sub ApagaRegisto()
        Cursor = Cursors.WaitCursor

        Dim L As DTOLinhaFicheiroBanco = DGBancos.CurrentRow.Tag

        ' The line is deleted in the database first, with the user and IP string. Then it is
        ' removed from the in-memory list and the grid, and the grid is rebuilt from the list.
        ServicoBanco.ApagaLinhaFicheiroBanco(L.PK_LinhaFicheiro,
                                             Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
        FichBanco.Lista_Vencimentos.Remove(L)
        DGBancos.Rows.Remove(DGBancos.CurrentRow)

        PreencheGridFicheiro(cmbBancos.SelectedValue, True, FichBanco.Lista_Vencimentos)

        Cursor = Cursors.Default
    End Sub


    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        ' Recalculating needs a period and a loaded file, because it deletes FichBanco by its key.
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichBanco Is Nothing Then
            Utils.MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub
        End If

        Dim MyTexto As String = "Recalcular Ficheiro?" & vbCrLf & vbCrLf &
                                " - Ao recalcular irá eliminar os dados já gravados"

        Dim MsgBox As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Recalcular",
            .ConteudoMensagem = MyTexto
        }
        AddHandler MsgBox.BotaoSimClicked, AddressOf RecalculaValores

        MsgBox.ShowDialog()
    End Sub

    Private Sub RecalculaValores()
        Cursor = Cursors.WaitCursor

        ' The whole saved file is deleted before the salaries for the same year and month are
        ' reloaded, as the confirmation text warns.
        ServicoBanco.ApagaFicheiroBanco(FichBanco.PK_FicheiroBanco,
                                            Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))

        PreencheVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue)

        Cursor = Cursors.Default
    End Sub


    Private Sub cmbBancos_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbBancos.SelectedValueChanged
        If Not (Inicio) Then

            ' Changing the bank only refilters the grid from the list already in memory (flag
            ' False); nothing is reloaded from the service.
            If Not (cmbBancos.SelectedItem Is Nothing) AndAlso Not (FichBanco Is Nothing) AndAlso
        Not (cmbBancos.Tag Is Nothing) AndAlso CStr(cmbBancos.Tag) <> CStr(cmbBancos.SelectedValue) Then

                cmbBancos.Tag = cmbBancos.SelectedValue

                PreencheGridFicheiro(cmbBancos.SelectedValue, False, FichBanco.Lista_Vencimentos)

            End If

        End If
    End Sub


    Private Sub btGerarFicheiro_Click(sender As Object, e As EventArgs) Handles btGerarFicheiro.Click

        ' Messages are joined with line breaks, and the first one may start with vbCrLf. The Trim
        ' check only needs the text to be non-empty.
        Dim ErroValidacao As String = ""

        If cmbAno.SelectedItem Is Nothing Then
            ErroValidacao = "Ano inválido"
        End If

        If cmbMes.SelectedItem Is Nothing Then
            ErroValidacao &= vbCrLf & "Mês inválido"
        End If

        If Trim(txtReferenciaEscola.Text) = "" Then
            ErroValidacao &= vbCrLf & "Não indicou a Referência da Escola"
        End If

        ' Dots are removed in one test and dashes in the other, and both results must be at least
        ' 21 characters. For example, 21 digits with five dots give 21 and 26, which passes.
        If Len(Trim(Replace(txtNIBEscola.Text, ".", ""))) < 21 OrElse Len(Trim(Replace(txtNIBEscola.Text, "-", ""))) < 21 Then
            ErroValidacao &= vbCrLf & "NIB da Escola inválido"
        End If

        ' Only the length of the school IBAN is checked here, at least 25 characters after
        ' trimming.
        If Len(Trim(txtIban.Text)) < 25 Then
            ErroValidacao &= vbCrLf & "IBAN da Escola inválido"
        End If

        ' At least one funding source must be ticked.
        If Not (chkFF111.Checked) And Not (chkFF123.Checked) And Not (chkFF242.Checked) Then
            ErroValidacao &= vbCrLf & "Não indicou a Fonte Financ. a Exportar"
        End If

        If cmbTipoFicheiro.SelectedItem Is Nothing Then
            ErroValidacao &= vbCrLf & "Não indicou o Formato do Ficheiro a Exportar"
        End If

        If Trim(ErroValidacao) <> "" Then
            Utils.MostraMessageBox("Validação de Dados", ErroValidacao)
            Exit Sub
        End If

        'Reservar o Nº Ficheiro Gerado
        '=============================

        ServicoBanco.GravaRegistoFicheiroBanco(FichBanco.PK_FicheiroBanco, UserHelper.IDDaEscola,
                                               cmbAno.GetItemText(cmbAno.SelectedItem),
                                                cmbMes.SelectedValue,
                                                txtReferenciaEscola.Text, txtNIBEscola.Text,
                                                txtIban.Text, txtSwift.Text, dtpDiaTransferencia.Value.Date, UserHelper.LogUtilizadorIP)


        ' The employee check runs after the file header has been saved, so an error report still
        ' leaves that saved header behind.
        Dim dtErros As DataTable

        dtErros = VerificaDadosFuncionarios()

        ' If any line has errors, the PDF error report is downloaded instead of the file, and
        ' nothing is exported.
        If dtErros.Rows.Count <> 0 Then
            ImprimeRelatorioErros(dtErros)
            Exit Sub
        End If


        ' Mainland schools need a password from June 2023 on. For example, 2023 with month 5
        ' exports directly, while 2023 with month 6 or any year after 2023 opens the password
        ' window. Other schools always export directly. The year comes from the combo's display
        ' text, and the month comes from its SelectedValue.
        If UserHelper.EscolaEscolaContinente Then
            Select Case CInt(cmbAno.GetItemText(cmbAno.SelectedItem))
                Case < 2023
                    ExportaFicheiro()
                Case 2023
                    Select Case CInt(cmbMes.SelectedValue)
                        Case 6, 7, 8, 9, 10, 11, 12
                            AbreJanelaSenha()
                        Case Else
                            ExportaFicheiro()
                    End Select
                Case Else '> 2023
                    AbreJanelaSenha()
            End Select
        Else
            ExportaFicheiro()
        End If

    End Sub


    Private Sub AbreJanelaSenha()
        ' The export runs only if the window raises SenhaAceite; closing it any other way
        ' generates nothing.
        Dim MyForm As New JSenhaGerarFicheiro

        AddHandler MyForm.SenhaAceite, AddressOf SenhaFoiAceite
        MyForm.PopulateForm()
        MyForm.ShowDialog()
    End Sub

    Private Sub SenhaFoiAceite()
        ExportaFicheiro()
    End Sub


End Class
