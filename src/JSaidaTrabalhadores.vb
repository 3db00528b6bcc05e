Imports InovarMais.Core

''' <summary>The staff who left the school in a month (their functions ceased), as SIOE's register of exits asks them.</summary>
Public Class JSaidaTrabalhadores
    Inherits Gizmox.WebGUI.Forms.Form

    Friend WithEvents DGSaidas As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True}

    Public Sub New()
        Text = "Saída de trabalhadores"
        Size = New Size(600, 400)
        DGSaidas.Columns.Add("NIF", "NIF")
        DGSaidas.Columns.Add("Processo", "Processo")
        DGSaidas.Columns.Add("Nome", "Nome")
        DGSaidas.Columns.Add("DataSaida", "Data de saída")
        Controls.Add(DGSaidas)
    End Sub

    Public Sub PopulateForm(Ano As Integer, Mes As Integer)
        ' Clearing first means each call replaces the list with only the requested month.
        DGSaidas.Rows.Clear()
        ' Rows come ordered by exit date, then name. A person with no cessation date is never
        ' listed, since YEAR of NULL never equals @a.
        For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT NumContribuinte, Numproc, Nome, Data_CessacaoFuncao FROM Pessoal WHERE YEAR(Data_CessacaoFuncao) = @a AND MONTH(Data_CessacaoFuncao) = @m ORDER BY Data_CessacaoFuncao, Nome",
                                       SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
            ' Columns are read by position, so they must keep the SELECT order; the date is shown
            ' as day-month-year with literal dashes.
            DGSaidas.Rows.Add(r(0).ToString, r(1).ToString, r(2).ToString, CDate(r(3)).ToString("dd-MM-yyyy"))
        Next
    End Sub

End Class
