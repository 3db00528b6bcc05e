Imports InovarMais.Core
Imports InovarServices.Pessoal

''' <summary>
''' A sheet rubric's amount added by hand (JRelFuncFolhas' new record): the staff of the month's salaries of the funding source, teaching or
''' not as the rubric, who are not listed yet, each with the salary's activity; those given an amount are saved to the rubric.
''' </summary>
Public Class JFuncionariosVenc
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised once, after every non-zero amount is saved and the form is disposed.
    ''' </summary>
    Public Event Gravou()

    Friend WithEvents DGFuncionarios As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' Sheet rubric line kept by PopulateForm. Gravar uses it to find the rubric and as the owner
    ''' of every amount it saves.
    ''' </summary>
    Private _PKFolhaVencDescrRubr As Integer = 0

    Public Sub New()
        DGFuncionarios = New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False}
        For Each c In {"Processo", "Nome", "Atividade", "Valor"}
            DGFuncionarios.Columns.Add(c, c)
            ' Only Valor accepts input. The other three columns just identify the salary.
            DGFuncionarios.Columns(c).ReadOnly = c <> "Valor"
        Next
        btGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom}
        Controls.Add(DGFuncionarios)
        Controls.Add(btGravar)
        Size = New Size(600, 450)
        Text = "Funcionários"
    End Sub

    ''' <summary>
    ''' Listados holds the FK_Pessoal keys already on the rubric and must not be Nothing. The query
    ''' is limited to the user's school and the given year, month and funding source.
    ''' </summary>
    Public Sub PopulateForm(Ano As Integer, Mes As Integer, FF As Integer, Docente As Boolean, Listados As List(Of Integer), PKFolhaVencDescrRubr As Integer)
        _PKFolhaVencDescrRubr = PKFolhaVencDescrRubr
        DGFuncionarios.Rows.Clear()
        For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, p.Numproc, p.Nome, v.Actividade, p.Docente, v.FK_Pessoal FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                                       "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff ORDER BY p.Nome",
                                       SQL.Parameter("e", UserHelper.IDDaEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)).Rows
            ' The indexes follow the SELECT order (4 is p.Docente, 5 is v.FK_Pessoal), so any
            ' change to the column list means changing these indexes too.
            If VencimentosService.EDocente(r(4)) <> Docente OrElse Listados.Contains(CInt(r(5))) Then Continue For
            DGFuncionarios.Rows.Add(r(1), r(2), r(3), "")
            ' With AllowUserToAddRows off, the last row is the one just added. Its Tag keeps
            ' PK_Vencimento (column 0) for saving.
            DGFuncionarios.Rows(DGFuncionarios.Rows.Count - 1).Tag = CInt(r(0))
        Next
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim Rubrica = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_Rubrica FROM FolhasVencDescrRubricas WHERE PK_FolhaVencDescrRubricas = @r", SQL.Parameter("r", _PKFolhaVencDescrRubr))
        ' When no rubric line is found, FKRubrica is 0 and the amounts are still saved with that
        ' value.
        Dim FKRubrica = If(Rubrica.Rows.Count = 0, 0, VencimentosService.Inteiro(Rubrica.Rows(0)(0)))
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGFuncionarios.Rows
            ' Cells that still hold the empty string written by PopulateForm are skipped.
            If Trim(CStr(row.Cells(3).Value)) = "" Then Continue For
            Dim Valor = Utils.CDoublePontosParaVirgula(row.Cells(3).Value)
            ' A typed 0 is skipped as well. Each other amount is saved as a new record (first
            ' argument 0) against the row's salary key.
            If Valor <> 0 Then Call New UtilVencimentosNew().SaveFolhaVencDescrRubrVencimentosExtra(0, _PKFolhaVencDescrRubr, FKRubrica, CInt(row.Tag), Valor, UserHelper.LogUtilizadorIP)
        Next
        ' Handlers of Gravou run after disposal, so they should reload data rather than read this
        ' grid.
        Close()
        Dispose()
        RaiseEvent Gravou()
    End Sub

End Class
