Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''
''' contributions and ADSE) from the saved salaries, for the monthly IRS reports. Choosing a person
''' raises PessoalSelecionadoChanged.
''' </summary>
Public Class MenuIRS_AnualFinal
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Carries the FK_Pessoal of the clicked row.
    ''' </summary>
    Public Event PessoalSelecionadoChanged(ByVal IDFuncionario As Integer)

    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents DGIRS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents lbTotais As Gizmox.WebGUI.Forms.Label

    Private ServicoUtilVenc As New UtilVencimentosService
    ''' <summary>
    ''' True until PopulateForm has selected a year, so combo events raised while filling are
    ''' ignored.
    ''' </summary>
    Private Inicio As Boolean = True

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "IRS Anual"
        End Get
    End Property

    Public Sub New()
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Ano", .Location = New Point(10, 12), .Size = New Size(40, 23)})
        cmbAno = New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(55, 10), .Size = New Size(80, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        ' The grid is read-only. Each row's Tag keeps its DTOLinhaFicheiroIRS for DGIRS_CellClick.
        DGIRS = New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(10, 40), .Size = New Size(960, 280), .AllowUserToAddRows = False, .RowHeadersVisible = False, .ReadOnly = True,
                                                           .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}
        For Each c In {"Processo", "Nome", "NIF", "Rendimento", "IRS Retido", "Contribuições", "ADSE"}
            DGIRS.Columns.Add(c, c)
        Next
        lbTotais = New Gizmox.WebGUI.Forms.Label With {.Location = New Point(10, 325), .Size = New Size(700, 23), .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}
        ' There is a year combo but no month combo, so the list depends on the year alone.
        Controls.AddRange(New System.Windows.Forms.Control() {cmbAno, DGIRS, lbTotais})
    End Sub

    ''' <summary>Offers the years with payroll months, selects the session's year and lists it.</summary>
    Public Sub PopulateForm()
        ' Raised so FillCombo and the SelectedValue assignment do not call PreencheLista before
        ' the year is set.
        Inicio = True
        Dim dtAnos As New DataTable
        dtAnos.Columns.Add("ID", GetType(Integer)) : dtAnos.Columns.Add("Valor", GetType(String))
        For Each a In ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola) : dtAnos.Rows.Add(a, a) : Next
        Gui.FillCombo(cmbAno, dtAnos, "Valor", "ID")
        ' Uses AnoCivil when it is greater than 0; otherwise it uses the active payroll year. For
        ' example, an AnoCivil of 0 selects VencimentosAnoActivo.
        cmbAno.SelectedValue = If(AnoCivil > 0, AnoCivil, UserHelper.VencimentosAnoActivo)
        Inicio = False
        ' Loads once, after the year is selected.
        PreencheLista()
    End Sub

    ''' <summary>Lists the chosen year and hands it to the annual IRS reports.</summary>
    Private Sub PreencheLista()
        ' Clears the grid and totals before the guard. With no year selected, the annual reporting
        ' fields keep their previous values.
        DGIRS.Rows.Clear()
        lbTotais.Text = ""
        If cmbAno.SelectedItem Is Nothing Then Exit Sub
        ' Calls the same DaLinhasIRS as MenuIRS_Anual, but with month 0 instead of a month from 1
        ' to 12.
        Dim Linhas = New IRSService().DaLinhasIRS(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), 0)
        For Each l In Linhas
            ' The amount columns are formatted with FormatarTexto2CasaDecimais, in the same order
            ' as the column headers.
            Dim i = DGIRS.Rows.Add(l.Numero_Processo, l.Nome_Funcionario, l.NIF_Funcionario, Utils.FormatarTexto2CasaDecimais(l.Rendimentos_Ano), Utils.FormatarTexto2CasaDecimais(l.Retencao_Ano),
                                   Utils.FormatarTexto2CasaDecimais(l.Contribuicao_Final), Utils.FormatarTexto2CasaDecimais(l.Contribuicao_ADSE))
            DGIRS.Rows(i).Tag = l
        Next
        ' Only income and IRS withheld are totalled. Each sum is taken over the raw values and
        ' formatted once.
        lbTotais.Text = "Rendimento: " & Utils.FormatarTexto2CasaDecimais(Linhas.Sum(Function(x) x.Rendimentos_Ano)) & "   IRS Retido: " & Utils.FormatarTexto2CasaDecimais(Linhas.Sum(Function(x) x.Retencao_Ano))
        ' Fills the annual report fields (Reporting_IRSAnual_AnoCivil and
        ' Reporting_Menu_IRSAnual_ListaPessoal), not the monthly ones that MenuIRS_Anual sets.
        ReportingHelper.Reporting_IRSAnual_AnoCivil = CInt(cmbAno.SelectedValue)
        ReportingHelper.Reporting_Menu_IRSAnual_ListaPessoal = Linhas
        ' Resets the selected person on every reload, so a row clicked for an earlier year does
        ' not carry over.
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVencIRS = 0
    End Sub

    ''' <summary>
    ''' Handles only cmbAno, and reloads only outside programmatic filling.
    ''' </summary>
    Private Sub cmbAnoMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Not Inicio Then PreencheLista()
    End Sub

    Private Sub DGIRS_CellClick(sender As Object, e As EventArgs) Handles DGIRS.CellClick
        If DGIRS.CurrentRow Is Nothing Then Exit Sub
        ' Casts back the DTO that PreencheLista stored in the row's Tag.
        Dim l As DTOLinhaFicheiroIRS = DGIRS.CurrentRow.Tag
        ' The report's person is set before the event is raised, so handlers see the same
        ' FK_Pessoal.
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVencIRS = l.FK_Pessoal
        RaiseEvent PessoalSelecionadoChanged(l.FK_Pessoal)
    End Sub

End Class
