' Lets the user pick a year, lists that year's vencimento rows for a penhora, and associates the
' checked rows with the penhora through PenhorasService. PopulateForm must be called first. It
' stores the staff, deduction and start-date keys, fills the year combo, selects the active year
' and loads the grid, while the Inicio flag keeps the combo and check-all handlers quiet. Saving
' checks each marked row against the start date, sends them all in one call and reloads the grid.
' Closing the form raises Gravou only if a save happened.
Imports InovarDal.DAL.DALPessoal
Imports i9.Core.Helpers
Imports System.Linq
Imports Gizmox.WebGUI.Forms

Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL


Public Class JDescontoPenhoraAssocVencimento
    Private sP As New PenhorasService
    ''' <summary>
    ''' Stays True while PopulateForm sets up controls, so CmbAno_SelectedValueChanged and
    ''' chkTodos_CheckedChanged ignore the changes that setup triggers.
    ''' </summary>
    Private Inicio As Boolean = True
    Private _FKPessoalDesconto As Integer = 0
    Private _FKPessoal As Integer = 0

    Private _GravouDados As Boolean = False
    ''' <summary>
    ''' 1/1/1900 means no start date, and AssociaPenhoras skips the start-date check when
    ''' _DataInicio equals it.
    ''' </summary>
    Private _DataInicio As Date = #1/1/1900#.Date
    Private _NomePenhora As String = ""

    Private dirtyWarning As New WarningOnDirty

    Public Event Gravou()

    Private Sub PreencheComboAno()
        Dim dt As New DataTable
        Dim anos As List(Of Integer) = (New InovarServices.Pessoal.UtilVencimentosService).DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))

        ' ID and display value are both the year, so SelectedValue yields the year itself.
        For i = 0 To anos.Count - 1
            dt.Rows.Add(anos(i), anos(i))
        Next i

        dt.AcceptChanges()

        Gui.FillCombo(CmbAno, dt, "Valor", "ID")
        ' Tag holds the year last loaded by the combo handler, and -1000 matches no year, so the
        ' first user selection always reloads the grid.
        Me.CmbAno.Tag = -1000

        CmbAno.SelectedItem = Nothing
    End Sub

    Public Sub PopulateForm(ByVal NomePenhora As String, ByVal DataInicio As Date, ByVal FKPessoalDesconto As Integer, ByVal FKPessoal As Integer)
        Me.Cursor = Cursors.WaitCursor
        Me.dirtyWarning.SetWarningsToEnableTo(False)
        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        Me.Inicio = True

        _FKPessoalDesconto = FKPessoalDesconto
        _FKPessoal = FKPessoal
        _DataInicio = DataInicio
        _NomePenhora = NomePenhora

        PreencheComboAno()

        ' This fires SelectedValueChanged, but Inicio is still True, so the grid is loaded once by
        ' the explicit FillVencimentos call below.
        Me.CmbAno.SelectedValue = UserHelper.VencimentosAnoActivo

        Me.Inicio = False
        FillVencimentos()

        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim x As New MyYesOrNoMessageBox With {.TituloMensagem = "Associar Vencimentos", .ConteudoMensagem = "Associar Penhora ao(s) vencimento(s) assinalado(s)?"}
        AddHandler x.BotaoSimClicked, AddressOf AssociaPenhoras
        x.ShowDialog()
    End Sub

    Private Sub AssociaPenhoras()
        Me.Cursor = Cursors.WaitCursor

        Dim lstVenc As New List(Of DTOPessoalPenhoraValoresDescontados)
        For Each dgr As DataGridViewRow In Me.DGVencimentos.Rows
            ' A row counts only when its checkbox cell converts to True, and its DTO comes from
            ' the Tag set in FillVencimentos.
            If CType(dgr.Cells(Me.dgtchkAssociar.Name).Value, Boolean) Then
                Dim dto As DTOPessoalPenhoraValoresDescontados = dgr.Tag

                If _DataInicio.Date <> #1/1/1900#.Date Then
                    ' Compares the first day of the row's month with the start date. For example,
                    ' a start of 15 March and a March row gives 1 March < 15 March, so it is
                    ' rejected. The first offending row aborts the whole save before anything is
                    ' sent.
                    If (New Date(dto._AnoVencimento, dto._MesVencimento, 1)).Date < _DataInicio.Date Then
                        Utils.MostraMessageBox("Aviso", "O ano/mês de vencimento não pode ser inferior a data de início da penhora")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
                lstVenc.Add(dto)
            End If
        Next

        If lstVenc.Count = 0 Then
            Dim Mymessage As New MyOKMessageBox With {.TituloMensagem = "Validação de Campos"}
            Mymessage.ConteudoMensagem = Mymessage.ConteudoMensagem & "Não indicou nenhum vencimento."
            Mymessage.ShowDialog()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' All marked rows go in one service call, and _GravouDados then makes FormClosing raise
        ' Gravou.
        Me.sP.AssociaPenhoraAoVencimento(_FKPessoal, _NomePenhora, Me._FKPessoalDesconto, lstVenc, UserHelper.LogUtilizadorIP)
        Me._GravouDados = True


        ' Reloading redraws the rows with checkboxes reset to the chkTodos state.
        Me.FillVencimentos()

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub FillVencimentos()
        UiExtensions.Clear(Me.DGVencimentos)
        Dim vencAno As List(Of DTOPessoalPenhoraValoresDescontados)
        If Me.CmbAno.SelectedItem IsNot Nothing Then
            vencAno = Me.sP.GetVencimentosPessoalPenhoras(CInt(Me.CmbAno.SelectedValue), Me._FKPessoal)
            For Each vencs As DTOPessoalPenhoraValoresDescontados In vencAno
                ' New rows start checked or unchecked to match chkTodos.
                Dim chk As Boolean = Me.chkTodos.Checked

                Me.DGVencimentos.Rows.Add(vencs._MesVencimentoTexto, vencs._ValorVencimentoPenhora, chk)
                UiExtensions.LastRow(Me.DGVencimentos).Tag = vencs
            Next
        End If
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Not Me.Inicio Then
            Me.Cursor = Cursors.WaitCursor
            For Each dgr As DataGridViewRow In Me.DGVencimentos.Rows
                dgr.Cells(Me.dgtchkAssociar.Name).Value = Me.chkTodos.Checked
            Next
            Me.DGVencimentos.Update()

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub JDescontoPenhoraAssocVencimento_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Listeners hear about saves only once, when the form closes.
        If _GravouDados Then RaiseEvent Gravou()
    End Sub

    Private Sub JDescontoPenhoraAssocVencimento_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.dirtyWarning.SetWarningCostumeTemplate("AlertGravarOK")
        Me.dirtyWarning.SetWarningControl(Me.CmdGravar)
        ' Watches the whole form and flags CmdGravar when edits occur, and PopulateForm turns
        ' warnings off while it loads.
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

    Private Sub CmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbAno.SelectedValueChanged
        If Not Me.Inicio Then
            ' Reloads only when the year really differs from the last one loaded.
            If CInt(Me.CmbAno.Tag) <> CInt(Me.CmbAno.SelectedValue) Then
                Me.CmbAno.Tag = CInt(Me.CmbAno.SelectedValue)
                FillVencimentos()
            End If
        End If
    End Sub
End Class
