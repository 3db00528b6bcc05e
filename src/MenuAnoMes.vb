Imports InovarServices.Pessoal

''' <summary>
''' The Vencimentos menu's Ano/Mês tab: the school's active payroll year and month, which the
''' payroll screens work on. Saving another one raises MudouAnoMesVencimento, and the main window
''' clears.
''' </summary>
Public Class MenuAnoMes
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' The event carries no values. When it fires, UserHelper.VencimentosAnoActivo and
    ''' VencimentosMesActivo already hold the saved pair.
    ''' </summary>
    Public Event MudouAnoMesVencimento()

    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbActivo As Gizmox.WebGUI.Forms.Label

    ''' <summary>
    ''' One service instance serves every lookup and the save on this tab.
    ''' </summary>
    Private ServicoUtilVenc As New UtilVencimentosService

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Ano/Mês"
        End Get
    End Property

    Public Sub New()
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Ano", .Location = New Point(20, 20), .Size = New Size(60, 23)})
        cmbAno = New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(90, 18), .Size = New Size(100, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Mês", .Location = New Point(20, 50), .Size = New Size(60, 23)})
        cmbMes = New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(90, 48), .Size = New Size(150, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        btGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(165, 80), .Size = New Size(75, 24)}
        lbActivo = New Gizmox.WebGUI.Forms.Label With {.Location = New Point(20, 120), .Size = New Size(400, 23)}
        ' Assigning the WithEvents fields wires their Handles clauses, so btGravar_Click only
        ' works because the button is created through its field.
        Controls.AddRange(New System.Windows.Forms.Control() {cmbAno, cmbMes, btGravar, lbActivo})
    End Sub

    ''' <summary>Offers the years with payroll months and the session's year and the next, the twelve months, and shows the active month.</summary>
    Public Sub PopulateForm()
        Dim Anos = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        ' The session's year and the next are added only when AnoCivil is above 0, and never
        ' twice. For example, a list of 2023 and 2024 with AnoCivil 2024 gains only 2025.
        For Each a In {AnoCivil, AnoCivil + 1}
            If AnoCivil > 0 AndAlso Not Anos.Contains(a) Then Anos.Add(a)
        Next
        Dim dtAnos As New DataTable
        dtAnos.Columns.Add("ID", GetType(Integer)) : dtAnos.Columns.Add("Valor", GetType(String))
        ' With descending order the newest year comes first, e.g. 2025, 2024, 2023. Each year is
        ' both ID and text.
        For Each a In Anos.OrderByDescending(Function(x) x) : dtAnos.Rows.Add(a, a) : Next
        Gui.FillCombo(cmbAno, dtAnos, "Valor", "ID")
        Dim dtMeses As New DataTable
        dtMeses.Columns.Add("ID", GetType(Integer)) : dtMeses.Columns.Add("Valor", GetType(String))
        ' The combo holds only months 1 to 12, so any stored month must map into that range to be
        ' selected.
        For m = 1 To 12 : dtMeses.Rows.Add(m, ServicoUtilVenc.DaNomeMesVencimento(m, False, False)) : Next
        Gui.FillCombo(cmbMes, dtMeses, "Valor", "ID")
        MostraActivo()
    End Sub

    Private Sub MostraActivo()
        ' Both values come from the service, not from UserHelper, so the label shows what is
        ' actually stored.
        Dim Ano = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola), Mes = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
        ' A year of 0 means nothing is active, and the combos keep whatever they held before.
        If Ano = 0 Then
            lbActivo.Text = "Não existe nenhum Ano/Mês ativo para processar vencimentos."
        Else
            lbActivo.Text = "Ano/Mês ativo: " & ServicoUtilVenc.DaNomeMesVencimento(Mes, False, False) & " de " & Ano
            cmbAno.SelectedValue = Ano
            ' The label above names the stored month itself. The combo gets it mapped by
            ' GetMesNormalDoMesAdicional, since only 1 to 12 exist there.
            cmbMes.SelectedValue = UtilVencimentosService.GetMesNormalDoMesAdicional(Mes)
        End If
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Ano/Mês", "Indique o Ano e o Mês.")
            Exit Sub
        End If
        ' UserHelper changes only after this call returns, so a failing save leaves the session
        ' values as they were.
        ServicoUtilVenc.GravaMesActivoVencimento(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        UserHelper.VencimentosAnoActivo = CInt(cmbAno.SelectedValue)
        UserHelper.VencimentosMesActivo = CInt(cmbMes.SelectedValue)
        ' Re-reading from the service confirms the stored pair before the event fires.
        MostraActivo()
        RaiseEvent MudouAnoMesVencimento()
    End Sub

End Class
