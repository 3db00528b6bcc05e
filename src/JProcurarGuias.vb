' Looks up slips by the number typed into the search box and lists them in a grid, keeping each
' row's DTO in the row's Tag so later actions can read its key and payment date. Deleting acts on
' the current row only when it is ticked and unpaid, and goes through a yes/no dialog whose Yes
' handler removes it from the service and from the grid. Saving walks every ticked, unpaid row,
' sends its edited year and date, then reloads the grid from the same search text.
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web

Public Class JProcurarGuias
    Inherits FormBase
    ''' <summary>
    ''' Service instance shared by the search and the save.
    ''' </summary>
    Dim sGuia As New InovarServices.Pessoal.UtilVencimentosNew

    Public Sub PopulateForm()
    End Sub


    Private Sub txtProcurar_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtProcurar.EnterKeyDown

        ' Keeps CInt in FillGuia from overflowing: CInt rounds, so 2147483647.4 passes and becomes
        ' Integer.MaxValue, while 2147483647.5 would round up past it and is rejected.
        If Trim(txtProcurar.Text) = "" OrElse Not IsNumeric(txtProcurar.Text) _
            OrElse CDbl(txtProcurar.Text) >= Integer.MaxValue + 0.5 OrElse CDbl(txtProcurar.Text) < Integer.MinValue - 0.5 Then
            Utils.MostraMessageBox("Aviso", "Número inválido")
            Return
        End If

        FillGuia()
    End Sub

    Private Sub FillGuia()

        Me.Cursor = Cursors.WaitCursor

        ' Clearing first makes each search replace the earlier results instead of appending to
        ' them.
        DGDescricaoGuias.Clear()

        Dim AllDescricao As List(Of InovarServices.DALDTOs.DTOGuiaDescontoVencimento)
        AllDescricao = sGuia.FindGuiaPorNumero(CInt(txtProcurar.Text))

        For Each Guia As InovarServices.DALDTOs.DTOGuiaDescontoVencimento In AllDescricao
            Me.DGDescricaoGuias.Rows.Add(Guia._GuiaExportadaIGEFENoMes, Guia.Data_Guia, Guia.Numero_Guia, Guia.Descricao_Guia, Guia.Valor_Guia, Guia.Data_Pagamento)
            ' Delete and save read this DTO back from the row.
            Me.DGDescricaoGuias.LastRow.Tag = Guia
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btApagarGuia_Click(sender As Object, e As EventArgs) Handles btApagarGuia.Click
        ' The row must also have its checkbox column ticked, not merely be selected.
        If DGDescricaoGuias.CurrentRow Is Nothing OrElse Not CBool(DGDescricaoGuias.CurrentRow.Cells(dgtCorrigir.Name).Value) Then
            Utils.MostraMessageBox("Aviso", "Não indicou a guia que pretende apagar")
            Return
        End If

        Dim Guia As InovarServices.DALDTOs.DTOGuiaDescontoVencimento = DGDescricaoGuias.CurrentRow.Tag

        ' A payment date string of 8 or more characters counts as paid, and a shorter one, such as
        ' an empty one, counts as unpaid.
        If Guia.Data_Pagamento.Length >= 8 Then
            Utils.MostraMessageBox("Aviso", "Não pode alterar uma guia já paga.")
            Return
        End If

        Dim msg As New MyYesOrNoMessageBox
        msg.TituloMensagem = "Apagar Guia"
        msg.ConteudoMensagem = "Apagar guia '" & Guia.Descricao_Guia & "' ?"
        ' ApagaGuia runs only on Yes, and it reads CurrentRow again rather than receiving the
        ' slip.
        AddHandler msg.BotaoSimClicked, AddressOf ApagaGuia
        msg.ShowDialog()
    End Sub

    Private Sub ApagaGuia()

        Me.Cursor = Cursors.WaitCursor

        Dim sGuiaF As New InovarServices.Pessoal.UtilVencimentosFolhas
        Dim Guia As InovarServices.DALDTOs.DTOGuiaDescontoVencimento = DGDescricaoGuias.CurrentRow.Tag

        sGuiaF.ApagaGuiaDescontoVencimento(Guia.PK_GuiaDescontoVencimento, "FIND GUIA BY NUMBER", UserHelper.LogUtilizadorIP)

        DGDescricaoGuias.Rows.Remove(DGDescricaoGuias.CurrentRow)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Me.Cursor = Cursors.WaitCursor

        For Each Linha As DataGridViewRow In Me.DGDescricaoGuias.Rows
            If CBool(Linha.Cells(dgtCorrigir.Name).Value) Then
                Dim Guia As InovarServices.DALDTOs.DTOGuiaDescontoVencimento = Linha.Tag
                ' Paid rows are skipped without a warning, unlike in the delete path.
                If Guia.Data_Pagamento.Length < 8 Then
                    Dim ano As Integer = Linha.Cells(dgtAno.Name).Value
                    Dim dtGuia As Date = InovarServices.GLOBAL_.UtilService.CDateMinha(Linha.Cells(dgtData.Name).Value)
                    ' The log text is cut to its first 50 characters.
                    sGuia.Save_Ano_Data_Guia(Guia.PK_GuiaDescontoVencimento, ano, dtGuia, Strings.Left("FIND GUIA BY NUMBER" & UserHelper.LogUtilizadorIP, 50))
                End If
            End If
        Next
        ' Reloading re-runs the search with the box's current text, so the grid shows the saved
        ' values.
        FillGuia()
        Me.Cursor = Cursors.Default
    End Sub
End Class
