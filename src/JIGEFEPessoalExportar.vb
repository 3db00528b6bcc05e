''' <summary>
''' Lists staff in a grid so the user can tick which ones are exported, then saves only the ticks
''' that changed. PopulateForm fills the grid through PreencheFuncionarios while Inicio is True, so
''' the checkbox handlers do nothing during that load. Afterwards the filter checkboxes reload the
''' list, and chkTodos sets the export cell of every row. Each row keeps its source record in Tag,
''' and both saving and searching read it back to compare and match. A search by number or by name
''' selects the matching row directly or through a results dialog.
''' </summary>
Public Class JIGEFEPessoalExportar
    Private sPessoal As New InovarServices.Pessoal.ExportacoesService_V2
    ''' <summary>
    ''' Starts True, so every handler that checks it ignores events until PopulateForm has finished
    ''' its first load.
    ''' </summary>
    Private Inicio As Boolean = True

    Private Sub PreencheFuncionarios()
        DGListaProfessores.Clear
        Dim TipoPessoal As Integer = 0
        Dim Activo As Boolean = Not chkInativo.Checked
        Dim ListaFuncionarios As List(Of InovarServices.DALDTOs.DTOListaPessoal) = New List(Of InovarServices.DALDTOs.DTOListaPessoal)
        ' Select Case True takes the first checked box: chkPD gives 1, chkPND gives 2, and neither
        ' gives 0. Activo is the opposite of chkInativo, so ticking it asks for inactive staff.
        Select Case True
            Case chkPD.Checked : TipoPessoal = 1
            Case chkPND.Checked : TipoPessoal = 2
        End Select

        If chkPD.Checked Then
            ListaFuncionarios = sPessoal.GetListaPessoal_ParaExp_NaoExp(Activo, TipoPessoal)
        ElseIf chkPND.Checked Then
            ListaFuncionarios = sPessoal.GetListaPessoal_ParaExp_NaoExp(Activo, TipoPessoal)
        Else
            ListaFuncionarios = sPessoal.GetListaPessoal_ParaExp_NaoExp(Activo, TipoPessoal)
        End If

        For Each Row As InovarServices.DALDTOs.DTOListaPessoal In ListaFuncionarios
            ' Column 0 holds the process number, which SeleccionaPessoal reads back. The last
            ' value is the export flag as loaded, and btGravar_Click compares the edited cell
            ' against it.
            DGListaProfessores.Rows.Add(Row.NumProcesso,
                                        Row.Nome,
                                        Row.Docente, Row._CampoExtra2)
            ' Keeping the source record on the row lets saving and searching reach PK_Pessoal,
            ' NIF_Funcionario and Campo_Extra, which have no columns.
            DGListaProfessores.LastRow.Tag = Row
        Next
    End Sub

    Public Overloads Sub PopulateForm()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Inicio = True
        PreencheFuncionarios()
        Inicio = False
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub chkPD_Click(sender As Object, e As EventArgs) Handles chkPD.Click
        If Not Inicio Then
            ' Unticking the other box keeps the two type filters exclusive, so the Select Case in
            ' PreencheFuncionarios never sees both ticked.
            If chkPD.Checked Then chkPND.Checked = False
            PreencheFuncionarios()
        End If
    End Sub

    Private Sub chkPND_Click(sender As Object, e As EventArgs) Handles chkPND.Click
        If Not Inicio Then
            If chkPND.Checked Then chkPD.Checked = False
            PreencheFuncionarios()
        End If

    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim ListaAlteracoes As New List(Of Tuple(Of Integer, Boolean, Boolean))

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' Only rows whose export cell differs from the loaded _CampoExtra2 are sent, as
        ' (PK_Pessoal, old, new). For example, a row loaded as False and now ticked becomes (pk,
        ' False, True). If nothing changed, an empty list is still passed to the save.
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaProfessores.Rows
            Dim eLinha As InovarServices.DALDTOs.DTOListaPessoal = Row.Tag
            Dim NovoValor As Boolean = Row.Cells(dgtExportar.Name).Value

            If NovoValor <> eLinha._CampoExtra2 Then
                ListaAlteracoes.Add(Tuple.Create(eLinha.PK_Pessoal, eLinha._CampoExtra2, NovoValor))
            End If
        Next


        sPessoal.SaveListaPessoal_ParaExp_NaoExp(ListaAlteracoes, UserHelper.LogUtilizadorIP)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        Dispose()
        Me.Close()
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Not Inicio Then
            For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaProfessores.Rows
                ' Overwrites every visible row. On save, only rows whose loaded value differs from
                ' the new state become changes.
                Row.Cells(dgtExportar.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub chkInativo_Click(sender As Object, e As EventArgs) Handles chkInativo.Click
        If Not Inicio Then PreencheFuncionarios()
    End Sub

    Private Sub TxtNumeroProcesso_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
        ' Empty or blank input, or a key press during the initial load, does not start a search.
        If (Trim(TxtNumeroProcesso.Text) = "") Or (Inicio = True) Then Exit Sub
        AplicaFiltro()
    End Sub

    Private Sub AplicaFiltro()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim Result As Boolean = False
        Dim ListaResultados As New List(Of InovarServices.DALDTOs.DTOProcuraPessoal)
        ' With numeric input, an exact match on NumProcesso or on NIF_Funcionario selects that row
        ' and returns at once. Otherwise, each row whose Campo_Extra contains the text is
        ' collected. For example, "123" selects process 123 directly, and a Campo_Extra of
        ' "AB1234" is only listed.
        If IsNumeric(TxtNumeroProcesso.Text) Then
            'Procura por número de processo
            Dim eProcesso As String = Trim(TxtNumeroProcesso.Text)
            For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaProfessores.Rows
                Dim eLinha As InovarServices.DALDTOs.DTOListaPessoal = Row.Tag
                If (eLinha.NumProcesso = CDbl(eProcesso)) OrElse (eLinha.NIF_Funcionario = eProcesso) Then
                    'Só deve existir um elemento com esse numero de processo
                    Result = True
                    DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                    Exit Sub
                ElseIf eLinha.Campo_Extra.Contains(eProcesso) Then
                    Result = True
                    ListaResultados.Add(New InovarServices.DALDTOs.DTOProcuraPessoal(eLinha.PK_Pessoal,
                                                                                     eLinha.NumProcesso,
                                                                                     "Doc. Identificação: " & eLinha.Campo_Extra,
                                                                                     eLinha.Nome,
                                                                                     eLinha.Docente))
                End If
            Next

            If Result = False Then
                Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                Exit Sub
            End If
        Else
            'Procura por parte do nome
            Dim Quais() As String = Split(TxtNumeroProcesso.Text.StripAccents.ToUpper, " ")
            For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaProfessores.Rows
                Dim eLinha As InovarServices.DALDTOs.DTOListaPessoal = Row.Tag
                Dim nLinha As List(Of String) = Split(eLinha.Nome.StripAccents.ToUpper, " ").ToList
                Dim Existe As Boolean = False
                ' Existe starts False for each row, and the first input word that fails rejects
                ' the row.
                For Each palavra As String In Quais
                    If nLinha.Contains(palavra) OrElse nLinha.Exists(Function(x) x.StartsWith(palavra)) Then
                        Existe = True
                    Else
                        Existe = False
                        Exit For
                    End If
                Next
                If Existe Then
                    Result = True
                    ListaResultados.Add(New InovarServices.DALDTOs.DTOProcuraPessoal(eLinha.PK_Pessoal,
                                       eLinha.NumProcesso,
                                       "",
                                       eLinha.Nome,
                                       eLinha.Docente))
                End If
            Next
        End If

        If Result = False Then
            Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Exit Sub
        End If

        ' With one result, the row is selected by its process number. With several, the dialog
        ' raises EscolheuElemento with the chosen process, which runs SeleccionaPessoal.
        Select Case True
            Case ListaResultados.Count = 0
                Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                Exit Sub
            Case ListaResultados.Count = 1
                SeleccionaPessoal(ListaResultados(0).Processo)
            Case Else
                Dim f As New JResultadosDaPesquisa With {.Lista_Resultados = ListaResultados}
                AddHandler f.EscolheuElemento, AddressOf SeleccionaPessoal
                f.PopulateForm()
                f.ShowDialog()
        End Select

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Compares the process number against column 0, filled in PreencheFuncionarios, and selects
    ''' the first row that matches.
    ''' </summary>
    Private Sub SeleccionaPessoal(Processo As Integer)
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaProfessores.Rows
            If CInt(Row.Cells(0).Value) = Processo Then
                DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
                Dim pessoal As InovarServices.DALDTOs.DTOListaPessoal = DGListaProfessores.Rows(0).Tag
                Exit For
            End If
        Next
    End Sub

End Class
