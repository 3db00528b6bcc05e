Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.Pessoal

''' <summary>Auxílios » Apagar Vencimentos: the saved salaries of a year and month, of which the ticked ones are deleted (not those of a paid payroll sheet).</summary>
Public Class JApagarVencimentos
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly sUtilVenc As New UtilVencimentosService
    Private _IDEscola As Integer
    ''' <summary>
    ''' While True, the two combo change handlers do nothing, so filling a combo does not start
    ''' reloading months or rows part-way through. Each fill clears it, selects an item and then
    ''' calls the next step itself.
    ''' </summary>
    Private Inicio As Boolean = True
    Friend WithEvents cmbAno As New ComboBox With {.Name = "cmbAno", .Left = 10, .Top = 10, .Width = 90, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmbMes As New ComboBox With {.Name = "cmbMes", .Left = 110, .Top = 10, .Width = 160, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents chkTodos As New CheckBox With {.Name = "chkTodos", .Left = 290, .Top = 10, .Width = 80, .Text = "Todos"}
    Friend WithEvents btApagar As New Button With {.Name = "btApagar", .Left = 480, .Top = 8, .Width = 100, .Text = "Apagar"}
    Friend WithEvents DGVencimentos As New DataGridView With {.Name = "DGVencimentos", .Left = 10, .Top = 40, .Width = 570, .Height = 360, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "APAGAR VENCIMENTOS"
        Size = New Size(600, 450)
        DGVencimentos.Columns.Add("dgtProcesso", "Processo")
        DGVencimentos.Columns.Add("dgtNome", "Nome")
        DGVencimentos.Columns.Add("dgtFF", "FF")
        DGVencimentos.Columns.Add("dgtTotal", "Total a receber")
        DGVencimentos.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "dgtApagar", .HeaderText = "Apagar"})
        Controls.Add(cmbAno) : Controls.Add(cmbMes) : Controls.Add(chkTodos) : Controls.Add(btApagar) : Controls.Add(DGVencimentos)
    End Sub

    ''' <summary>
    ''' Fills the years, selects the last one returned, and loads its months and rows.
    ''' </summary>
    Public Sub PopulateForm()
        Inicio = True
        _IDEscola = UserHelper.IDDaEscola
        Dim anos As New DataTable
        anos.Columns.Add("ID", GetType(Integer)) : anos.Columns.Add("Valor", GetType(String))
        For Each a In sUtilVenc.DaListaAnosParaFazerVencimento(_IDEscola)
            anos.Rows.Add(a, a)
        Next
        Gui.FillCombo(cmbAno, anos, "Valor", "ID")
        Inicio = False
        ' This assignment happens with Inicio already False, so it can trigger PreencheMeses
        ' through the change handler as well as by the direct call below.
        If anos.Rows.Count > 0 Then cmbAno.SelectedValue = anos.Rows(anos.Rows.Count - 1)(0)
        ' When no year exists, PreencheMeses returns at once and the month combo and grid are left
        ' as they are.
        PreencheMeses()
    End Sub

    Private Sub PreencheMeses()
        If cmbAno.SelectedItem Is Nothing Then Exit Sub
        Inicio = True
        Dim meses As New DataTable
        meses.Columns.Add("ID", GetType(Integer)) : meses.Columns.Add("Valor", GetType(String))
        For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Mes FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano ORDER BY Mes",
                                       SQL.Parameter("escola", _IDEscola), SQL.Parameter("ano", CInt(cmbAno.SelectedValue))).Rows
            ' Months above 12 get their number added in brackets. For example, month 14 shows its
            ' name followed by " (14)" so it stays apart from the ordinary months.
            meses.Rows.Add(CInt(r(0)), sUtilVenc.DaNomeMesVencimento(CInt(r(0)), False, False) & If(CInt(r(0)) > 12, " (" & CInt(r(0)) & ")", ""))
        Next
        Gui.FillCombo(cmbMes, meses, "Valor", "ID")
        Inicio = False
        ' The query sorts by Mes, so the smallest month of the year is selected first.
        If meses.Rows.Count > 0 Then cmbMes.SelectedValue = meses.Rows(0)(0)
        PreencheGrid()
    End Sub

    Private Sub PreencheGrid()
        ' The grid is cleared before the check, so a missing year or month leaves it empty.
        DGVencimentos.Rows.Clear()
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        ' The LEFT JOIN keeps salaries whose staff record is missing, showing them with a blank
        ' process number and name.
        For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, p.Numproc, p.Nome, v.FonteFinanciamento, v.TotalReceber FROM Vencimentos v LEFT JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                                       "WHERE v.FK_Escola = @escola AND v.Ano = @ano AND v.Mes = @mes ORDER BY p.Nome", SQL.Parameter("escola", _IDEscola),
                                       SQL.Parameter("ano", CInt(cmbAno.SelectedValue)), SQL.Parameter("mes", CInt(cmbMes.SelectedValue))).Rows
            ' A null total is shown as 0 with two decimals, and every row starts unticked.
            Dim i = DGVencimentos.Rows.Add(r("Numproc"), r("Nome"), r("FonteFinanciamento"), Utils.FormatarTexto2CasaDecimais(If(IsDBNull(r("TotalReceber")), 0, CDbl(r("TotalReceber")))), False)
            ' The Tag holds the salary key and its funding source, in that order. Apaga uses the
            ' first to delete the row and the second to find its payroll sheet.
            DGVencimentos.Rows(i).Tag = {CInt(r("PK_Vencimento")), CInt(r("FonteFinanciamento"))}
        Next
    End Sub

    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Not Inicio Then PreencheMeses()
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If Not Inicio Then PreencheGrid()
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        ' This ticks or unticks only the rows shown now; a later reload of the grid starts every
        ' row unticked again.
        For Each r As DataGridViewRow In DGVencimentos.Rows
            r.Cells("dgtApagar").Value = chkTodos.Checked
        Next
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If Not DGVencimentos.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CBool(r.Cells("dgtApagar").Value)) Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum vencimento a apagar")
            Exit Sub
        End If
        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Vencimentos", .ConteudoMensagem = "Apagar os vencimentos assinalados ?"}
        ' Apaga runs only if the user answers Yes.
        AddHandler msg.BotaoSimClicked, AddressOf Apaga
        msg.ShowDialog()
    End Sub

    Private Sub Apaga()
        ' Year and month are read when the deletion is confirmed, and each ticked row is checked
        ' on its own.
        Dim ano = CInt(cmbAno.SelectedValue), mes = CInt(cmbMes.SelectedValue)
        Dim folhas As New UtilVencimentosFolhas, vs As New VencimentosService
        Dim pagos As New List(Of String)
        For Each r As DataGridViewRow In DGVencimentos.Rows
            If Not CBool(r.Cells("dgtApagar").Value) Then Continue For
            Dim tag = CType(r.Tag, Integer())
            ' If the sheet for this school, year, month and funding source is already paid, the
            ' row is skipped and its name kept for the report.
            If folhas.CheckFolhasVencimentosJaTemPagamento(_IDEscola, ano, mes, tag(1)) Then pagos.Add(CStr(r.Cells("dgtNome").Value)) : Continue For
            vs.ApagaVencimento(tag(0), UserHelper.LogUtilizadorIP, UserHelper.LogUtilizadorIP)
        Next
        ' Reloading removes the deleted rows and clears every tick.
        PreencheGrid()
        If pagos.Count > 0 Then
            ' Rows that were skipped are listed one name per line; the success message appears
            ' only when none were skipped.
            Utils.MostraMessageBox("Apagar Vencimentos", "Não foram apagados (folha de vencimentos já paga):" & vbNewLine & String.Join(vbNewLine, pagos))
        Else
            Utils.MostraMessageBox("Apagar Vencimentos", "Vencimentos apagados")
        End If
    End Sub

End Class
