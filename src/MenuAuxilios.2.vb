Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports ICSharpCode
Imports InovarMais.Core
Imports InovarMais
Imports InovarDal
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports i9.SingleSession

Partial Public Class MenuAuxilios
    Inherits InovarMais.Core.Web.UserControlBase


    ''' <summary>
    ''' Rebuilds the year choices for this school from the years in which payroll can still be
    ''' processed; no year is preselected, and an empty list leaves the combo empty.
    ''' </summary>
    Private Sub PreencheComboAnos()

        ' Unbind before clearing, since a bound combo's item list can't be modified directly.
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim dtAnos As New DataTable

        dtAnos.Columns.Add("ID", GetType(Integer))
        dtAnos.Columns.Add("Valor", GetType(String))

        Dim lista As List(Of Integer) = sUtilVenc.DaListaAnosParaFazerVencimento(_IDEscola)

        For i As Integer = 0 To lista.Count - 1
            ' The year serves as both ID and display text, e.g. 2024 is stored as 2024 and shown
            ' as "2024".
            dtAnos.Rows.Add(lista.Item(i), lista.Item(i))
        Next

        dtAnos.AcceptChanges()

        'Preenche ComboBox
        Gui.FillCombo(cmbAno, dtAnos, "Valor", "ID")

        cmbAno.SelectedItem = Nothing
        ' Reset together with the cleared selection so every refill starts from the same state.
        cmbAno.Tag = -1000

    End Sub
    ''' <summary>
    ''' Rebuilds the month choices for the given year; call it again whenever the chosen year
    ''' changes.
    ''' </summary>
    Private Sub PreencheComboMeses(ByVal Ano As Integer)

        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dtMeses As New DataTable

        dtMeses.Columns.Add("ID", GetType(Integer))
        dtMeses.Columns.Add("Valor", GetType(String))

        Dim dictMeses As Dictionary(Of Integer, String) = sUtilVenc.DaListaMesesParaFazerVencimento(_IDEscola, Ano)

        ' Rows follow the dictionary's enumeration order, so the combo shows months in the order
        ' the service returned them.
        For Each Mes As Integer In dictMeses.Keys
            ' Keys above 12 are dropped; every other key, including 0 or negatives, is kept.
            If Not Mes > 12 Then dtMeses.Rows.Add(Mes, dictMeses(Mes))
        Next

        dtMeses.AcceptChanges()

        'Preenche ComboBox
        Gui.FillCombo(cmbMes, dtMeses, "Valor", "ID")

        cmbMes.SelectedItem = Nothing
        ' Same reset as the year combo, so no month is preselected.
        cmbMes.Tag = -1000

    End Sub


End Class
