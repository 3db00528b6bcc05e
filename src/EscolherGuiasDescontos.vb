' Shows the deduction guides of one payroll year and month so the user can tick each one for
' printing and/or email, then hands the chosen guides and the form's options to whoever listens to
' PodeImprimir. PopulateForm must run first: it stores the year and month, fills the grid and tags
' every row with its guide DTO, which the click handlers, the attachment callback and the print
' button all read back. On print, a changed service code is saved before the selection is
' collected, and the form closes before the event is raised.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Partial Class EscolherGuiasDescontos
    Inherits InovarMais.Core.Web.FormBase

    Public Event PodeImprimir(ByVal L As List(Of DTOGuiaDescontoVencimento), GuiaCGATransferencia As Boolean, ImpWord As Boolean, JuntarFuncionariosADSE As Boolean, ListagensSeparadas As Boolean, DataGuiaEntrega As Date)

    Private ServicoFolhas As New UtilVencimentosFolhas

    ''' <summary>
    ''' Year and month stay 0 until PopulateForm sets them; the sent-email viewer and the CPFAE
    ''' export read them from here.
    ''' </summary>
    Private _Ano As Integer = 0
    Private _Mes As Integer = 0

    Public Sub PopulateForm(Ano As Integer, Mes As Integer)

        Me.Cursor = Cursors.WaitCursor

        Me.dtpDataEntrega.Value = Date.Now.Date

        _Ano = Ano
        _Mes = Mes

        Dim lista As List(Of DTOGuiaDescontoVencimento)
        lista = ServicoFolhas.DaGuiasDescontosVencimentos(UserHelper.IDDaEscola, Ano, Mes, GLOBAL_.FFService.GetFF_111(Ano, ""), False)


        Dim emailopen As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle = MyResources.GetIcon(MyResourcesIcons.emailopen)

        For Each g In lista
            ' Both checkbox columns start unticked and the attachments cell starts empty, so
            ' nothing is selected until the user acts.
            DGDescricaoGuias.Rows.Add(g.Numero_Guia, g.Descricao_Guia, g.Valor_Guia, False, False, "", emailopen, " ")
            With DGDescricaoGuias.LastRow
                ' The DTO stored in Tag is the object later edited and sent out, not a copy made
                ' from the cells.
                .Tag = g
                .Cells(dgtImp.Name).ToolTipText = "Imprimir guia"
                .Cells(dgtEmail.Name).ToolTipText = "Enviar guia por Email"
                .Cells(dgtAnexosEmail.Name).ToolTipText = "Anexos do email"
                .Cells(dgtEmailEnviado.Name).ToolTipText = "Ver emails enviados deste desconto"
                ' A guide whose entity has no email address (blank after trimming) cannot be
                ' ticked for email, so it can only be printed.
                If Trim(g._EmailEntidadeGuia) = "" Then .Cells(dgtEmail.Name).ReadOnly = True
            End With
        Next

        'POPULAR CODIGO DA ESCOLA
        Me.txtCodigoServico.Text = UserHelper.EscolaCodigoServicoCPME

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        Dim ListaSelecionados As New List(Of DTOGuiaDescontoVencimento)

        'SE FEZ ALTERAÇÃO DO CODIGO DO SERVIÇO
        If UserHelper.EscolaCodigoServicoCPME <> Trim(Me.txtCodigoServico.Text) Then
            Dim escolaserv As New DadosEscolaService
            Call escolaserv.GravaCodigoServicoCPME(UserHelper.IDDaEscola, Trim(Me.txtCodigoServico.Text), UserHelper.LogUtilizadorIP)
            UserHelper.EscolaCodigoServicoCPME = Trim(Me.txtCodigoServico.Text)
        End If

        For Each r As DataGridViewRow In Me.DGDescricaoGuias.Rows
            ' A row counts as selected if either print or email is ticked.
            If CBool(r.Cells(dgtImp.Name).Value) = True OrElse CBool(r.Cells(dgtEmail.Name).Value) = True Then
                Dim dto As DTOGuiaDescontoVencimento = r.Tag

                Dim Imp As Boolean = CBool(r.Cells(dgtImp.Name).Value)
                Dim Email As Boolean = CBool(r.Cells(dgtEmail.Name).Value)
                ' Both flags are packed into Data_Pagamento as text: print ticked and email
                ' unticked gives "True##False".
                dto.Data_Pagamento = Imp & "##" & Email

                ListaSelecionados.Add(dto)
            End If
        Next

        ' With an empty selection the form stays open and PodeImprimir is not raised.
        If ListaSelecionados.Count = 0 Then
            Call Utils.MostraMessageBox("Impressões", "Não selecionou nenhuma Guia")
            Exit Sub
        End If

        Me.Dispose()
        Me.Close()


        ' Listeners receive the guides in grid order with only the date part of the delivery date.
        RaiseEvent PodeImprimir(ListaSelecionados, Me.chkCGATransferencia.Checked, Me.chkWord.Checked, Me.chkJuntarADSE.Checked, Me.chkListagemFolhasSeparadas.Checked, Me.dtpDataEntrega.Value.Date)


    End Sub

    Private Sub DGDescricaoGuias_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDescricaoGuias.CellClick

        'ENVIOU POR EMAIL, ENTÃO MOSTRA LINKS
        If Not (Me.DGDescricaoGuias.CurrentRow Is Nothing) AndAlso e.RowIndex >= 0 Then
            Select Case e.ColumnIndex
                Case dgtEmailEnviado.Index
                    Dim Dto As DTOGuiaDescontoVencimento = Me.DGDescricaoGuias.CurrentRow.Tag
                    Dim f As New JEmailEnviadoGuias
                    Call f.PopulateForm(Dto.FK_Desconto, _Ano)
                    f.ShowDialog()
                Case dgtAnexosEmail.Index
                    ' Attachments can be edited only while the row's email box is ticked.
                    If CBool(DGDescricaoGuias.Rows(e.RowIndex).Cells(dgtEmail.Name).Value) = False Then
                        Utils.MostraMessageBox("Anexos", "Não assinalou que pretende enviar por email")
                        Exit Sub
                    End If
                    Dim Dto As DTOGuiaDescontoVencimento = Me.DGDescricaoGuias.CurrentRow.Tag
                    Dim f As New JAnexosGuias
                    ' Each click builds a new attachments form and subscribes AlterouAnexos to it,
                    ' so changes come back to the current row.
                    AddHandler f.MexeuAnexos, AddressOf AlterouAnexos
                    Call f.PopulateForm(Dto._ListaAnexosEmail)
                    f.ShowDialog()
                Case dgtImp.Index
                    ' For a CPFAE guide, the export button is shown or hidden to match that row's
                    ' print checkbox.
                    If CType(DGDescricaoGuias.CurrentRow.Tag, DTOGuiaDescontoVencimento).Tipo_Desconto = TiposDescontosVencimentos.CPFAE Then
                        Me.btCPFAE.Visible = CBool(DGDescricaoGuias.Rows(e.RowIndex).Cells(dgtImp.Name).Value)
                    End If
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Replaces the row's attachment list with the given one. The tooltip lists one "» name" line
    ''' per attachment, so two attachments show "..." with two lines. An empty list blanks both the
    ''' cell and the tooltip.
    ''' </summary>
    Private Sub AlterouAnexos(ByVal LDto As List(Of DTOEmailGuiaVencimentoAnexos))
        Dim row As DataGridViewRow = DGDescricaoGuias.CurrentRow
        If row IsNot Nothing Then
            CType(DGDescricaoGuias.CurrentRow.Tag, DTOGuiaDescontoVencimento)._ListaAnexosEmail = LDto
            Dim maillist As String = ""
            For Each dt In LDto
                maillist += "» " & dt._NomeAnexo & vbNewLine
            Next
            If Trim(maillist) = "" Then
                row.Cells(dgtAnexosEmail.Name).Value = ""
                row.Cells(dgtAnexosEmail.Name).ToolTipText = ""
            Else
                row.Cells(dgtAnexosEmail.Name).Value = "..."
                row.Cells(dgtAnexosEmail.Name).ToolTipText = maillist
            End If
        End If
    End Sub

    Private Sub btCPFAE_Click(sender As Object, e As EventArgs) Handles btCPFAE.Click

        Me.Cursor = Cursors.WaitCursor

        Dim serv As New InovarServices.Pessoal.DescontosService
        ' The export uses the year and month stored by PopulateForm.
        Dim dt As DataTable = serv.GeraFicheiroCPFAE(_Ano, _Mes)

        ' When there are no rows, the user is warned and no file is sent. The cursor is reset
        ' first because the method exits here.
        If dt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MyMsg.W("Não existem resgistos.")
            Exit Sub
        End If

        ' The table is turned into bytes of an Excel 2007 (.xlsx) workbook, which matches the file
        ' extension below.
        Dim excelbyte = dt.ExportToNewByteArrayExcel2007

        Dim filename As String = "Cofre_Previdencia_FAE_" & Utils.DaNomeMes(_Mes, True) & "_" & _Ano & ".xlsx"

        Me.SendFile(excelbyte, filename, 1)

        Me.Cursor = Cursors.Default

    End Sub

End Class
