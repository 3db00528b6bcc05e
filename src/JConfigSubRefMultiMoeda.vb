' Lets a user view and edit, per staff member, whether they receive the meal allowance in the
' school's extra currency and how much, then save the changes through VencimentoMultiMoedaService.
' PopulateForm must be called first: it loads the records for the given keys into ListaTodos and
' fills the grid through FillLista, tagging each row with its DTO. The filters, the bulk-check box
' and the apply-value button only change grid cells and set _FezAlteracoes. GravaAlteracoes copies
' valid cell values back into the tagged DTOs and saves them. Closing with unsaved changes is
' cancelled until the user confirms.
Option Explicit On

Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarServices

Public Class JConfigSubRefMultiMoeda
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Used both to load the records in PopulateForm and to save them in GravaAlteracoes.
    ''' </summary>
    Dim sVenc As New InovarServices.Pessoal.VencimentoMultiMoedaService
    ''' <summary>
    ''' Unfiltered result of the last load; the two filter checkboxes rebuild the grid from it, and
    ''' its DTOs are the same objects placed in the row Tags.
    ''' </summary>
    Dim ListaTodos As New List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda)

    ''' <summary>
    ''' Set by every grid-editing path and cleared after saving or on confirmed close; FormClosing
    ''' uses it to decide whether to cancel.
    ''' </summary>
    Private _FezAlteracoes As Boolean = False
    Private dirtyWarning As New WarningOnDirty()

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click

        ' Nothing to save on an empty grid, so no confirmation is shown; the save itself runs only
        ' from the Yes button handler.
        If DGListaProfessores.Rows.Count = 0 Then Exit Sub

        Dim MessageBox As New MyYesOrNoMessageBox
        MessageBox.TituloMensagem = "Sub. Refeição"
        MessageBox.ConteudoMensagem = "Gravar Alterações ?"
        AddHandler MessageBox.BotaoSimClicked, AddressOf GravaAlteracoes

        MessageBox.ShowDialog()


    End Sub


    ''' <summary>
    ''' Validates each visible row and writes it into its tagged DTO. Because those DTOs are shared
    ''' with ListaTodos, saved values survive a later filter refill. A row checked as receiving with
    ''' value 0 is rejected, and so is a non-numeric value, which parses as 0. For example, checked
    ''' with "abc" goes to the error list, while unchecked with 5 is saved with Recebe False and
    ''' Valor 5.
    ''' </summary>
    Private Sub GravaAlteracoes()

        Dim ListaGravar As New List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda)
        Dim ListaErros As New List(Of String)


        Me.Cursor = Cursors.WaitCursor

        For Each pItem As DataGridViewRow In DGListaProfessores.Rows

            Dim dto As DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda = pItem.Tag
            Dim ParamRecebe As Boolean = False
            Dim ParamValor As Double = 0


            ParamRecebe = CBool(pItem.Cells(dgtCkRecebeMT.Name).Value)
            If IsNumeric(pItem.Cells(dgtValorMT.Name).Value) Then ParamValor = CDbl(pItem.Cells(dgtValorMT.Name).Value)

            If ParamRecebe And ParamValor = 0 Then
                ListaErros.Add(dto._Nome + " (Valor Inválido)")

            Else
                dto._RecebeMultiMoeda = ParamRecebe
                dto._ValorMultiMoeda = ParamValor

                ListaGravar.Add(dto)
            End If

        Next

        'grava
        If ListaGravar.Count <> 0 Then sVenc.UpdateConfigSubRefeicaoMultiMoeda(ListaGravar, UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default

        If ListaErros.Count <> 0 Then

            Dim sMsg As String

            sMsg = "Não foram atualizados os seguintes registos :"
            sMsg += vbCrLf & vbCrLf
            For i As Integer = 0 To ListaErros.Count - 1
                sMsg += ListaErros(i) + vbCrLf
            Next

            Utils.OpenPopupErrosProgressBar(sMsg, "ERROS")
        End If

        _FezAlteracoes = False
        BtGravar.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the given DTOs, showing the Docente flag as "S"/"N" and storing each
    ''' DTO in its row Tag for saving and export. Cell values come from the DTOs, so unsaved grid
    ''' edits are lost on a refill. An empty list leaves the grid empty.
    ''' </summary>
    Private Sub FillLista(Lista As List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda))
        Dim row As DataGridViewRow
        Dim _tmp As String

        Me.Cursor = Cursors.WaitCursor

        DGListaProfessores.Clear()

        For Each item As DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda In Lista

            _tmp = "N"
            If item._Docente Then _tmp = "S"

            DGListaProfessores.Rows.Add(item._NumeroProcesso, _
                                         item._Nome, _
                                         _tmp, _
                                         item._RecebeMultiMoeda, _
                                         item._ValorMultiMoeda)
            row = DGListaProfessores.LastRow
            row.Tag = item
        Next

        ' Rows are sorted by name after insertion, so grid order need not match the list order.
        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        Me.Cursor = Cursors.Default

    End Sub

    Sub PopulateForm(Lpks As List(Of Integer))
        Me.Cursor = Cursors.WaitCursor

        ' The initial fill is bracketed between disabling and re-enabling the dirty warnings.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        ' Title and column headers carry the currency acronym of the school's extra currency.
        Me.Text = "CONFIGURAR SUBSÍDIO REFEIÇÃO (" + UserHelper.EscolaMultiMoedaSiglaMoeda + ")"

        dgtCkRecebeMT.HeaderText = "Recebe (" + UserHelper.EscolaMultiMoedaSiglaMoeda + ")"
        dgtCkRecebeMT.ToolTipText = "Recebe Sub. Refeição (" + UserHelper.EscolaMultiMoedaSiglaMoeda + ")"
        dgtValorMT.HeaderText = "Valor (" + UserHelper.EscolaMultiMoedaSiglaMoeda + ")"

        ListaTodos = sVenc.GetPessoalConfigSubRefeicaoMultiMoeda(Lpks)

        FillLista(ListaTodos)

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' chkPD and chkPND are mutually exclusive filters. Unchecking the other box here fires its
    ''' handler, whose Else branch sees this box still checked and skips the refill. Unchecking both
    ''' restores the full list.
    ''' </summary>
    Private Sub chkPD_CheckedChanged(sender As Object, e As EventArgs) Handles chkPD.CheckedChanged

        If chkPD.Checked Then

            Me.Cursor = Cursors.WaitCursor

            Dim ListaFinal As New List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda)

            For Each Pessoal As DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda In (From x In ListaTodos Where x._Docente = True)
                ListaFinal.Add(Pessoal)
            Next

            FillLista(ListaFinal)

            chkPND.Checked = False

            Me.Cursor = Cursors.Default

        Else

            If Not chkPND.Checked Then
                FillLista(ListaTodos)
            End If


        End If



    End Sub

    ''' <summary>
    ''' Mirror of chkPD_CheckedChanged, showing only records whose _Docente is False.
    ''' </summary>
    Private Sub chkPND_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPND.CheckedChanged

        If chkPND.Checked Then

            Me.Cursor = Cursors.WaitCursor

            Dim ListaFinal As New List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda)

            For Each Pessoal As DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda In (From x In ListaTodos Where x._Docente = False)
                ListaFinal.Add(Pessoal)
            Next

            FillLista(ListaFinal)

            chkPD.Checked = False

            Me.Cursor = Cursors.Default

        Else

            If Not chkPD.Checked Then
                FillLista(ListaTodos)
            End If

        End If


    End Sub

    Private Sub DGListaProfessores_CellBeginEdit(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellCancelEventArgs) Handles DGListaProfessores.CellBeginEdit

    End Sub

    ''' <summary>
    ''' Any completed cell edit marks the form dirty. Editing the Recebe column also resets the
    ''' value to the default box content when checked and to 0 when unchecked. A blank or
    ''' non-numeric default gives 0, which saving would then reject for a checked row.
    ''' </summary>
    Private Sub DGListaProfessores_CellEndEdit(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaProfessores.CellEndEdit
        Dim ValorDefault As Double = 0

        _FezAlteracoes = True

        If Trim(txtValorSubRefDefault.Text) <> "" Then
            If IsNumeric(txtValorSubRefDefault.Text) Then ValorDefault = CDbl(txtValorSubRefDefault.Text)
        End If

        If e.ColumnIndex = dgtCkRecebeMT.Index Then
            If CBool(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtValorMT.Name).Value = ValorDefault
            Else
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtValorMT.Name).Value = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cancels the close and asks for confirmation; Yes runs FechaJanela.
    ''' </summary>
    Private Sub JConfigSubRefMultiMoeda_FormClosing(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If _FezAlteracoes Then

            e.Cancel = True

            Dim MessageBox As New MyYesOrNoMessageBox
            MessageBox.TituloMensagem = "Sub. Refeição"
            MessageBox.ConteudoMensagem = "Atenção!" + vbCrLf + "Existem alterações por gravar." + vbCrLf + vbCrLf + " - Pretende continuar?"
            AddHandler MessageBox.BotaoSimClicked, AddressOf FechaJanela

            MessageBox.ShowDialog()
        End If

    End Sub

    Private Sub FechaJanela()
        ' Cleared before Close so the FormClosing raised again does not cancel a second time.
        _FezAlteracoes = False

        Me.[Dispose]()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Registers BtGravar and the grid with the dirty-warning helper; PopulateForm later toggles
    ''' its warnings.
    ''' </summary>
    Private Sub JConfigSubRefMultiMoeda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {DGListaProfessores})
    End Sub

    ''' <summary>
    ''' Exports the currently visible (filtered) rows, reading from the tagged DTOs rather than the
    ''' cells, so unsaved edits are not included.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click

        Me.Cursor = Cursors.WaitCursor

        Dim DT As New DataTable

        DT.Columns.Add("Processo", GetType(String))
        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("Docente", GetType(String))
        DT.Columns.Add("Recebe_MT", GetType(Boolean))
        DT.Columns.Add("Valor_MT", GetType(Double))

        DT.AcceptChanges()

        For Each Item As DataGridViewRow In DGListaProfessores.Rows

            Dim dto As DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda

            dto = CType(Item.Tag, DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda)

            DT.Rows.Add(dto._NumeroProcesso, dto._Nome, dto._Docente, dto._RecebeMultiMoeda, dto._ValorMultiMoeda)
        Next

        DT.AcceptChanges()

        SendFile(DT.ExportToNewByteArrayExcel, "Listagem.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets every visible row's Recebe cell to this box's state and its value to the default (or 0
    ''' when unchecked). The grid is hidden during the loop. The dirty flag is set only if at least
    ''' one row exists.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTodos.CheckedChanged

        DGListaProfessores.Visible = False

        Me.Cursor = Cursors.WaitCursor

        Dim ValorDefault As Double = 0

        If Trim(txtValorSubRefDefault.Text) <> "" Then
            If IsNumeric(txtValorSubRefDefault.Text) Then ValorDefault = CDbl(txtValorSubRefDefault.Text)
        End If


        For Each Item As DataGridViewRow In DGListaProfessores.Rows

            Item.Cells(dgtCkRecebeMT.Name).Value = chkTodos.Checked
            _FezAlteracoes = True

            If CBool(Item.Cells(dgtCkRecebeMT.Name).Value) Then
                Item.Cells(dgtValorMT.Name).Value = ValorDefault
            Else
                Item.Cells(dgtValorMT.Name).Value = 0.0
            End If

        Next

        Me.Cursor = Cursors.Default

        DGListaProfessores.Visible = True


    End Sub


    Private Sub btAplicar_Click(sender As Object, e As EventArgs) Handles btAplicar.Click

        ' Checks the default value before asking for confirmation, so AplicaValor can assume a
        ' non-blank numeric text.
        If Trim(txtValorSubRefDefault.Text) = "" OrElse Not IsNumeric(txtValorSubRefDefault.Text) Then
            Utils.MostraMessageBox("Validação", "Valor inválido")
            txtValorSubRefDefault.Focus()
            Exit Sub
        End If

        Dim MessageBox As New MyYesOrNoMessageBox
        MessageBox.TituloMensagem = "Sub. Refeição"
        MessageBox.ConteudoMensagem = "Aplicar este valor a todos os registos assinalados ?"
        AddHandler MessageBox.BotaoSimClicked, AddressOf AplicaValor

        MessageBox.ShowDialog()
    End Sub


    ''' <summary>
    ''' Writes the raw default text into the value cell of every checked row. GravaAlteracoes parses
    ''' it later with IsNumeric/CDbl. The form becomes dirty only if some row was checked.
    ''' </summary>
    Private Sub AplicaValor()

        Me.Cursor = Cursors.WaitCursor

        For Each pItem As DataGridViewRow In DGListaProfessores.Rows

            If CBool(pItem.Cells(dgtCkRecebeMT.Name).Value) Then
                pItem.Cells(dgtValorMT.Name).Value = txtValorSubRefDefault.Text
                _FezAlteracoes = True
            End If

        Next


        Me.Cursor = Cursors.Default

    End Sub

End Class
