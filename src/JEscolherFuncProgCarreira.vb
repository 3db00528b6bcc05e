Imports InovarServices.Pessoal

''' <summary>Chooses staff to add to the career-progression list: those with a pay position not already listed.</summary>
Public Class JEscolherFuncProgCarreira
    Inherits FormBase

    ''' <summary>
    ''' Keys are staff keys and values their names. Raised only when at least one person is ticked.
    ''' </summary>
    Public Event EscolheuFuncs(Funcs As Dictionary(Of Integer, String))

    Friend WithEvents DGFuncionarios As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False}
    Friend WithEvents CmdEscolher As New Button With {.Text = "Escolher", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Escolher funcionários" : Width = 520 : Height = 480
        DGFuncionarios.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "dgtEscolher", .HeaderText = "", .Width = 30})
        DGFuncionarios.Columns.Add("dgtProcesso", "Processo")
        DGFuncionarios.Columns.Add("dgtNome", "Nome")
        DGFuncionarios.Columns("dgtNome").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Controls.Add(DGFuncionarios) : Controls.Add(CmdEscolher)
    End Sub

    ''' <summary>Lists the staff with a pay position whose keys are not in Atuais.</summary>
    Public Sub PopulateForm(Atuais As List(Of Integer))
        ' Reads the staff eligible for progression in the program's civil year and drops those
        ' already in Atuais. The 0 argument is passed as it stands.
        For Each f In New ProgressaoCarreiraService().GetFuncionariosParaProgressao(0, UserHelper.AnoCivilPrograma).Where(Function(x) Not Atuais.Contains(x._FKPessoal))
            ' Each row's Tag holds the staff key, which becomes the dictionary key on choosing.
            DGFuncionarios.Rows(DGFuncionarios.Rows.Add(False, f._NumProcesso, f._Nome)).Tag = f._FKPessoal
        Next
    End Sub

    Private Sub CmdEscolher_Click(sender As Object, e As EventArgs) Handles CmdEscolher.Click
        Dim d As New Dictionary(Of Integer, String)
        For Each r As DataGridViewRow In DGFuncionarios.Rows
            ' An untouched tick cell holds Nothing, which CBool reads as False. Assigning by key,
            ' rather than calling Add, cannot fail on a repeated key.
            If CBool(r.Cells("dgtEscolher").Value) Then d(CInt(r.Tag)) = CStr(r.Cells("dgtNome").Value)
        Next
        ' The form closes in every case. With nothing ticked it closes without raising the event.
        Close()
        If d.Count > 0 Then RaiseEvent EscolheuFuncs(d)
    End Sub

End Class
