Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal

''' <summary>
''' The Vencimentos menu's Validador tab: the chosen month's saved salaries in the validator's tabs
''' (TabValidacaoDadosFuncBanco, TabValidacaoDadosFuncDescontos, TabValidacaoDadosFuncGeral), each
''' opening the salary (JVencimento) on a double-click. The salaries and their totals fill the
''' transfers tab; the other tabs take the lists of the validations that report into them.
''' </summary>
Public Class MenuValidacao
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' The year and month chosen here are the only inputs to the validation; a change to either one
    ''' reaches PreencheValidacao through the shared handler below.
    ''' </summary>
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TabValidacoes As Gizmox.WebGUI.Forms.TabControl
    ''' <summary>
    ''' Of the three tabs, this is the only one that PreencheValidacao fills. The descontos and
    ''' geral tabs get no data from this control.
    ''' </summary>
    Friend WithEvents TabValidacaoDadosFuncBanco1 As TabValidacaoDadosFuncBanco
    Friend WithEvents TabValidacaoDadosFuncDescontos1 As TabValidacaoDadosFuncDescontos
    Friend WithEvents TabValidacaoDadosFuncGeral1 As TabValidacaoDadosFuncGeral

    Private ServicoUtilVenc As New UtilVencimentosService
    ''' <summary>
    ''' Inicio starts as True so that selection changes raised while the combos are being filled do
    ''' not start a validation. PopulateForm sets it to False only after both combos hold their
    ''' selection.
    ''' </summary>
    Private Inicio As Boolean = True

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Validador"
        End Get
    End Property

    ''' <summary>
    ''' The layout is built in code. The two labels go into Controls straight away, and the combos
    ''' and the tab control are added together at the end.
    ''' </summary>
    Public Sub New()
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Ano", .Location = New Point(10, 12), .Size = New Size(40, 23)})
        cmbAno = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "cmbAno", .Location = New Point(55, 10), .Size = New Size(80, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Mês", .Location = New Point(150, 12), .Size = New Size(40, 23)})
        cmbMes = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "cmbMes", .Location = New Point(195, 10), .Size = New Size(150, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        TabValidacoes = New Gizmox.WebGUI.Forms.TabControl With {.Location = New Point(10, 40), .Size = New Size(960, 310),
                                                                  .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}
        TabValidacaoDadosFuncBanco1 = New TabValidacaoDadosFuncBanco With {.Name = "TabValidacaoDadosFuncBanco1", .Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
        TabValidacaoDadosFuncDescontos1 = New TabValidacaoDadosFuncDescontos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
        TabValidacaoDadosFuncGeral1 = New TabValidacaoDadosFuncGeral With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
        ' Each pair joins a page caption to its control. The array order sets the tab order:
        ' Vencimentos, then Descontos, then Geral.
        For Each t In {New With {.T = "Vencimentos", .C = CType(TabValidacaoDadosFuncBanco1, System.Windows.Forms.Control)},
                       New With {.T = "Descontos", .C = CType(TabValidacaoDadosFuncDescontos1, System.Windows.Forms.Control)},
                       New With {.T = "Geral", .C = CType(TabValidacaoDadosFuncGeral1, System.Windows.Forms.Control)}}
            Dim p As New Gizmox.WebGUI.Forms.TabPage With {.Text = t.T}
            p.Controls.Add(t.C)
            TabValidacoes.Controls.Add(p)
        Next
        Controls.AddRange(New System.Windows.Forms.Control() {cmbAno, cmbMes, TabValidacoes})
    End Sub

    ''' <summary>Offers the payroll years and months, selects the active month and validates it.</summary>
    Public Sub PopulateForm()
        ' The two fills and the two selections below each raise SelectedValueChanged. With Inicio
        ' set to True, those events are ignored, and validation runs once, at the end.
        Inicio = True
        Dim dtAnos As New DataTable
        dtAnos.Columns.Add("ID", GetType(Integer)) : dtAnos.Columns.Add("Valor", GetType(String))
        ' Each year is both the ID and the text, so SelectedValue is the year number itself.
        For Each a In ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola) : dtAnos.Rows.Add(a, a) : Next
        Gui.FillCombo(cmbAno, dtAnos, "Valor", "ID")
        Dim dtMeses As New DataTable
        dtMeses.Columns.Add("ID", GetType(Integer)) : dtMeses.Columns.Add("Valor", GetType(String))
        For m = 1 To 12 : dtMeses.Rows.Add(m, ServicoUtilVenc.DaNomeMesVencimento(m, False, False)) : Next
        Gui.FillCombo(cmbMes, dtMeses, "Valor", "ID")
        cmbAno.SelectedValue = UserHelper.VencimentosAnoActivo
        ' The month combo only holds the values 1 to 12, so the active month is passed through
        ' GetMesNormalDoMesAdicional before it is selected.
        cmbMes.SelectedValue = UtilVencimentosService.GetMesNormalDoMesAdicional(UserHelper.VencimentosMesActivo)
        Inicio = False
        PreencheValidacao()
    End Sub

    ''' <summary>Passes the chosen month's salaries on to the transfers tab.</summary>
    Private Sub PreencheValidacao()
        ' If the years list is empty, or nothing is selected, the method returns and the tab keeps
        ' what it showed before.
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        Dim Ano = CInt(cmbAno.SelectedValue), Mes = CInt(cmbMes.SelectedValue)
        ' The validator's salaries are fetched for the school, the year and the month, and handed
        ' to the tab together with that year and month.
        TabValidacaoDadosFuncBanco1.PopulateForm(ServicoUtilVenc.DaVencimentosValidador(UserHelper.IDDaEscola, Ano, Mes), Ano, Mes, False)
    End Sub

    ''' <summary>
    ''' A change to either combo reloads the data with whatever the other combo currently holds.
    ''' Changing the year, for example, reruns the query for the month that is still selected.
    ''' </summary>
    Private Sub cmbAnoMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged, cmbMes.SelectedValueChanged
        If Not Inicio Then PreencheValidacao()
    End Sub

End Class
