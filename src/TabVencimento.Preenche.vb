' Loads the year and month combos of a payroll tab and sets up its form for a given year and
' month. PopulateForm keeps dirty warnings off and sets Inicio while it refills the
' funding-source, activity and month combos for that year. It then selects the month, copies it
' into cmbMes.Tag, shows the controls and checks data blocking. Year and month lists come from
' ServicoUtilVenc for the user's school.
Imports System.Collections.Generic
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

#Region "IConfigureAccess"
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Abonos"
        End Get
    End Property
#End Region

    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        ' Warnings are re-enabled only as the last step before the cursor is restored.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        DefineAcesso()

        pictAlerta.Visible = False

        txtHorario.Validator = Utils.PositiveAndNegativeDecimal_V2()

        cmbAno.SelectedItem = Nothing
        cmbMes.SelectedItem = Nothing

        cmbAno.SelectedValue = Ano

        ' PreencheComboMeses clears cmbMes and sets its Tag to -1000, so the month can be selected
        ' only afterwards; for example, Mes 3 ends with SelectedValue 3 and Tag 3.
        PreencheComboFonteFinanc(Ano, Mes)
        PreencheComboActividade(Ano, Mes)
        PreencheComboMeses(Ano)
        Inicio = False

        cmbMes.SelectedValue = Mes
        cmbMes.Tag = cmbMes.SelectedValue

        SetVisibleTo(True)

        VerificaBloqueiaDados()

        ' This flag is reset on every populate, after the data-block check.
        _AplicouRetroativoSetembro2014 = False
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim dt_Anos As New DataTable()
        dt_Anos.Columns.Add("ID", GetType(Integer))
        dt_Anos.Columns.Add("Valor", GetType(String))

        Dim lista As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i As Integer = 0 To lista.Count - 1
            ' Each year is used both as the ID and as the displayed text.
            dt_Anos.Rows.Add(lista(i), lista(i))
        Next

        dt_Anos.AcceptChanges()

        Gui.FillCombo(cmbAno, dt_Anos, "Valor", "ID")

        cmbAno.SelectedItem = Nothing
    End Sub

    Private Sub PreencheComboMeses(ByVal Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        'componemos uma select
        Dim dt_meses As New DataTable()
        dt_meses.Columns.Add("ID", GetType(Integer))
        dt_meses.Columns.Add("Valor", GetType(String))

        ' The months offered depend on the year, the active payroll month and FK_Pessoal; each key
        ' becomes the ID and its string the text.
        Dim lista As Generic.Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano, UserHelper.VencimentosMesActivo, FK_Pessoal)

        For Each key As Integer In lista.Keys
            dt_meses.Rows.Add(key, lista(key))
        Next

        dt_meses.AcceptChanges()


        Gui.FillCombo(cmbMes, dt_meses, "Valor", "ID")

        cmbMes.SelectedItem = Nothing

        ' After every refill the Tag is -1000 until PopulateForm stores the selected month.
        cmbMes.Tag = -1000
    End Sub

End Class
