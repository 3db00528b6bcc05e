Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_

''' <summary>Asks for the civil year and month of a monthly absence map, and, where offered, the school, the legend, Excel and the staff number.</summary>
Public Class EscolherAnoMes
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Bound in PopulateForm to plain year values, so its SelectedItem is the year itself.
    ''' </summary>
    Friend WithEvents CmbAno As New ComboBox With {.Left = 80, .Top = 10, .Width = 100, .DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>
    ''' Bound to a table of ID 1 to 12 and the month's name; SelectedValue is the month number.
    ''' </summary>
    Friend WithEvents CmbMes As New ComboBox With {.Left = 190, .Top = 10, .Width = 150, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents CmbEscola As New ComboBox With {.Left = 80, .Top = 40, .Width = 260, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents ChkLegenda As New CheckBox With {.Left = 10, .Top = 70, .Width = 160, .Text = "Imprimir legenda"}
    Friend WithEvents ChkNumero As New CheckBox With {.Left = 180, .Top = 70, .Width = 160, .Text = "Incluir número"}
    Friend WithEvents ChkExcel As New CheckBox With {.Left = 10, .Top = 100, .Width = 100, .Text = "Excel"}
    Friend WithEvents BtImprimir As New Button With {.Left = 260, .Top = 100, .Width = 80, .Text = "Imprimir"}
    Private ReadOnly LblEscola As New Label With {.Left = 10, .Top = 43, .Width = 65, .Text = "Escola"}

    ''' <summary>
    ''' Raised after the form has closed. MesTexto is the month as shown, e.g. "Março" for 3.
    ''' FKEscolaExerce is 0, with an empty name, when all schools are chosen.
    ''' </summary>
    Event PodeImprimir(ByVal Ano As Integer, ByVal Mes As Integer, ByVal MesTexto As String, ByVal ImpSubReport As Boolean, ByVal FKEscolaExerce As Integer, ByVal NomeEscolaExerce As String, ByVal ImpExcel As Boolean, ByVal IncluirNumeroProcesso As Boolean)

    Public Sub New()
        Text = "Escolher Ano e Mês"
        ClientSize = New Size(350, 134)
        ' The "Ano/Mês" label is built here and is kept by no field.
        Controls.AddRange({New Label With {.Left = 10, .Top = 13, .Width = 65, .Text = "Ano/Mês"}, CmbAno, CmbMes, LblEscola, CmbEscola, ChkLegenda, ChkNumero, ChkExcel, BtImprimir})
    End Sub

    ''' <summary>The program's civil years and the months (the session's year and the current month chosen); the schools where teachers work ("Todas" is 0).</summary>
    Public Sub PopulateForm(ByVal MostraLegenda As Boolean, ByVal MostraEscola As Boolean, ByVal MostraExcel As Boolean, ByVal MostraNumero As Boolean)
        ' Options not offered stay hidden and keep their unticked default, so they reach
        ' PodeImprimir as False.
        ChkLegenda.Visible = MostraLegenda
        ' The label hides together with its combo.
        CmbEscola.Visible = MostraEscola : LblEscola.Visible = MostraEscola
        ChkExcel.Visible = MostraExcel
        ChkNumero.Visible = MostraNumero
        Dim Servico As New ComboBoxService
        CmbAno.DataSource = Servico.DaListaAnosCivisLectivos().Select(Function(a) a.AnoCivil).ToList
        ' Starts on the year active in the session.
        CmbAno.SelectedItem = UserHelper.AnoCivilAtivoNaSessao
        Dim Meses As New DataTable
        Meses.Columns.Add("ID", GetType(Integer))
        Meses.Columns.Add("Descricao", GetType(String))
        ' Month names come from the pt-PT culture and are capitalised, "janeiro" becoming
        ' "Janeiro". Row ID m matches Date.Month, so the current month can be chosen by value.
        Dim pt = New Globalization.CultureInfo("pt-PT").DateTimeFormat
        For m = 1 To 12
            Meses.Rows.Add(m, StrConv(pt.GetMonthName(m), VbStrConv.ProperCase))
        Next
        CmbMes.DataSource = Meses.DefaultView
        CmbMes.DisplayMember = "Descricao"
        CmbMes.ValueMember = "ID"
        CmbMes.SelectedValue = Date.Today.Month
        Dim Escolas As New DataTable
        Escolas.Columns.Add("ID", GetType(Integer))
        Escolas.Columns.Add("Descricao", GetType(String))
        ' The "Todas" row is added even when the school combo is hidden, so a hidden combo always
        ' yields 0.
        Escolas.Rows.Add(0, "Todas")
        If MostraEscola Then
            ' Schools are listed for the session's year, each shown as its code » name, with
            ' PK_Escola as the value.
            For Each e In Servico.GetListaEscolasExerce(UserHelper.AnoCivilAtivoNaSessao, "S", True)
                Escolas.Rows.Add(e.PK_Escola, e.CodEscola & " » " & e.Nome)
            Next
        End If
        CmbEscola.DataSource = Escolas.DefaultView
        CmbEscola.DisplayMember = "Descricao"
        CmbEscola.ValueMember = "ID"
        CmbEscola.SelectedValue = 0
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' Both combos need a choice; otherwise a message is shown and the form stays open.
        If CmbAno.SelectedItem Is Nothing OrElse CmbMes.SelectedItem Is Nothing Then
            MostraMessageBox("Impressões", "Não indicou o Ano/Mês")
            Exit Sub
        End If
        ' 0 means all schools; the name passed is then empty rather than "Todas".
        Dim Escola = CInt(CmbEscola.SelectedValue)
        ' The form closes before the event is raised, so handlers run with it already closed.
        Close()
        RaiseEvent PodeImprimir(CInt(CmbAno.SelectedItem), CInt(CmbMes.SelectedValue), CmbMes.GetItemText(CmbMes.SelectedItem), ChkLegenda.Checked, Escola,
                                If(Escola = 0, "", CmbEscola.GetItemText(CmbEscola.SelectedItem)), ChkExcel.Checked, ChkNumero.Checked)
    End Sub

End Class
