Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

''' <summary>
''' The weekly timetable of a non-teaching staff member (TabsPessoal's timetable tab): for each weekday the morning and
''' afternoon entry and exit times, kept in PessoalHorarioNaoDocente.
''' </summary>
Public Class MenuHorarioPessoalNaoDocente
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' The grid fills the control, and btGravar docks beneath it.
    ''' </summary>
    Friend WithEvents DGHorario As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}
    Friend WithEvents btGravar As New Button With {.Text = "Gravar", .Dock = DockStyle.Bottom}

    Private _IDFuncionario As Integer
    ''' <summary>
    ''' Holds six days, Monday to Saturday. Index i maps to DiaSemana i + 1, so Monday is 1 and
    ''' Saturday is 6.
    ''' </summary>
    Private Shared ReadOnly Dias As String() = {"Segunda", "Terça", "Quarta", "Quinta", "Sexta", "Sábado"}

    Public Sub New()
        For Each c In {"Dia", "Entrada (manhã)", "Saída (manhã)", "Entrada (tarde)", "Saída (tarde)"}
            DGHorario.Columns.Add(c, c)
        Next
        ' Only the four time columns can be edited. The day names are fixed.
        DGHorario.Columns(0).ReadOnly = True
        Controls.Add(DGHorario)
        Controls.Add(btGravar)
    End Sub

    Public Sub PopulateForm(IDFuncionario As Integer)
        _IDFuncionario = IDFuncionario
        ' The week shown is this week: its Monday dates the timetable PE012 prints.
        ReportingHelper.Reporting_Horario_Monday = Date.Today.AddDays(-((Date.Today.DayOfWeek + 6) Mod 7))
        Dim horas = New PessoalServiceNew().DaHorarioPessoalNaoDocente(IDFuncionario)
        DGHorario.Rows.Clear()
        For i = 0 To Dias.Length - 1
            ' Takes the first data row whose DiaSemana equals i + 1. A day with no row shows four
            ' empty cells, and rows with DiaSemana 7 are never shown.
            Dim r = horas.Rows.Cast(Of DataRow).FirstOrDefault(Function(x) CInt(x("DiaSemana")) = i + 1)
            DGHorario.Rows.Add(Dias(i), If(r Is Nothing, "", r("EntradaManha")), If(r Is Nothing, "", r("SaidaManha")),
                               If(r Is Nothing, "", r("EntradaTarde")), If(r Is Nothing, "", r("SaidaTarde")))
        Next
    End Sub

    ''' <summary>Read-only (False) or editable (True).</summary>
    Public Sub SetReadOnly(state As Boolean)
        DGHorario.ReadOnly = Not state
        ' btGravar is visible only in editable mode, so a read-only timetable cannot be saved from
        ' this control.
        btGravar.Visible = state
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim servico As New PessoalServiceNew
        For i = 0 To DGHorario.Rows.Count - 1
            ' v(c) returns cell c of row i as trimmed text, with Nothing turned into an empty
            ' string.
            Dim v = Function(c As Integer) Trim(CStr(If(DGHorario.Rows(i).Cells(c).Value, "")))
            For c = 1 To 4
                ' Empty cells are accepted. Other cells must match HH:mm exactly: "08:30" passes,
                ' but "8:30" fails because HH needs two digits.
                If v(c) <> "" AndAlso Not Date.TryParseExact(v(c), "HH:mm", Nothing, Globalization.DateTimeStyles.None, Nothing) Then
                    Utils.MostraMessageBox("Horário", Dias(i) & ": hora inválida (" & v(c) & "), use hh:mm.")
                    ' Checks run row by row between saves. If Wednesday has a bad time, Monday and
                    ' Tuesday are already saved when this exits.
                    Exit Sub
                End If
            Next
            ' Saves all four times for DiaSemana i + 1, including empty strings for blank cells.
            servico.GravaHorarioPessoalNaoDocente(_IDFuncionario, i + 1, v(1), v(2), v(3), v(4))
        Next
    End Sub

End Class
