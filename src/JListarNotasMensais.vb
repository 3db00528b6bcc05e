Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal

''' <summary>
''' The payroll's monthly notes of one place (Abonos, ADSE, CGA, SS, R. Fundos) for the session's
''' year, narrowed to the given people and months and, when asked, to completed or pending notes.
''' </summary>
Public Class JListarNotasMensais
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents DGNotas As Gizmox.WebGUI.Forms.DataGridView

    Public Sub New()
        ' The column order here must match the argument order of Rows.Add in PopulateForm, because
        ' rows are added by position and not by column name.
        DGNotas = New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ReadOnly = True}
        For Each c In {"Processo", "Nome", "Local", "Descrição", "Montante", "Mês", "Conclusão"}
            DGNotas.Columns.Add(c, c)
        Next
        Controls.Add(DGNotas)
        Size = New Size(900, 500)
        Text = "Notas Mensais"
    End Sub

    ''' <summary>
    ''' Every note of the session's school and civil year is fetched, and a note is kept only if it
    ''' passes all five filters. A Nothing or empty Local, person list or month list switches that
    ''' filter off. Estado concluidos or Concluida keeps only notes that have a conclusion date,
    ''' NaoConcluidos or PorDefinir keeps only those without one, and any other Estado keeps both.
    ''' </summary>
    Public Sub PopulateForm(ByVal Filtro As DTONotasMensais.FiltroDados)
        Text = "Notas Mensais - " & Filtro.Local
        Dim Notas = New NotasMensaisService().GetNotasMensais(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao) _
            .Where(Function(n) String.IsNullOrEmpty(Filtro.Local) OrElse n.Local = Filtro.Local) _
            .Where(Function(n) Filtro.LstFkPessoal Is Nothing OrElse Filtro.LstFkPessoal.Count = 0 OrElse Filtro.LstFkPessoal.Contains(n.Fk_Pessoal)) _
            .Where(Function(n) Filtro.LstMeses Is Nothing OrElse Filtro.LstMeses.Count = 0 OrElse Filtro.LstMeses.Contains(n.Mes)) _
            .Where(Function(n) Not (Filtro.Estado = DTONotasMensais.FiltroDados.EstadoAtual.concluidos OrElse Filtro.Estado = DTONotasMensais.FiltroDados.EstadoAtual.Concluida) OrElse n.Conclusao.HasValue) _
            .Where(Function(n) Not (Filtro.Estado = DTONotasMensais.FiltroDados.EstadoAtual.NaoConcluidos OrElse Filtro.Estado = DTONotasMensais.FiltroDados.EstadoAtual.PorDefinir) OrElse Not n.Conclusao.HasValue)
        ' The rows are cleared first, so a second call replaces the grid's contents instead of
        ' appending to them.
        DGNotas.Rows.Clear()
        For Each n In Notas
            ' The amount is shown with two decimals and the month by its name through
            ' DaNomeMesVencimento. A missing conclusion date becomes an empty cell.
            DGNotas.Rows.Add(n.Processo, n.Nome, n.Local, n.Descricao, Utils.FormatarTexto2CasaDecimais(n.Montante), New UtilVencimentosService().DaNomeMesVencimento(n.Mes, False, False),
                             If(n.Conclusao.HasValue, n.Conclusao.Value.ToString("dd-MM-yyyy"), ""))
        Next
    End Sub

End Class
