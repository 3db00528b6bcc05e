Imports Gizmox.WebGUI.Forms

''' <summary>
''' A year of months (those of the Populate dictionary, month → year), one button a day: the given
''' days in their colours, holidays and weekends greyed. Clicking a free working day marks it in
''' the current colour and calls back (day, True); clicking a marked or editable day unmarks it
''' (day, False).
''' </summary>
Public Class CalendarioAno
    Inherits UserControl

    ''' <summary>
    ''' Called after any click that passes the read-only check, except on a marked day that cannot
    ''' be edited. It is called even on a weekend or holiday where nothing changed.
    ''' </summary>
    Private ReadOnly _Mudou As Action
    ''' <summary>
    ''' Receives the day and True when it is marked, or False when it is unmarked.
    ''' </summary>
    Private ReadOnly _PicouDia As Action(Of Date, Boolean)
    Private _SoLeitura As Boolean
    ''' <summary>
    ''' Days marked before any SetCorAtual call take gold.
    ''' </summary>
    Private _CorAtual As Integer = Drawing.Color.Gold.ToArgb
    ''' <summary>
    ''' Keyed by date without the time, so there is one appointment per day. A later entry in Dias
    ''' for the same day replaces an earlier one.
    ''' </summary>
    Private ReadOnly _Marcados As New Dictionary(Of Date, Apointment)
    ''' <summary>
    ''' Holidays are matched with ContainsKey on the button's date, so keys need no time part to
    ''' match.
    ''' </summary>
    Private _Feriados As New Dictionary(Of Date, String)
    Private ReadOnly Meses As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}

    Public Sub New(Mudou As Action, PicouDia As Action(Of Date, Boolean))
        _Mudou = Mudou
        _PicouDia = PicouDia
        Height = 560
        Controls.Add(Meses)
    End Sub

    ''' <summary>
    ''' Only blocks clicks; colours are unchanged.
    ''' </summary>
    Public Sub SetReadOnly(SoLeitura As Boolean)
        _SoLeitura = SoLeitura
    End Sub

    ''' <summary>The colour a day takes when the user marks it.</summary>
    Public Sub SetCorAtual(ArgbColor As Integer)
        _CorAtual = ArgbColor
    End Sub

    ''' <summary>
    ''' Rebuilds everything. MesesAno maps month to year and is shown ordered by year, then month.
    ''' For example, {9→2024, 1→2025} gives September 2024 before January 2025.
    ''' </summary>
    Public Sub Populate(Dias As List(Of Apointment), MesesAno As Dictionary(Of Integer, Integer), Feriados As Dictionary(Of Date, String), MinutosPadraoDia As Integer, MostraLegenda As Boolean)
        _Marcados.Clear()
        For Each a In Dias
            _Marcados(a.Data.Date) = a
        Next
        ' A Nothing holiday set becomes an empty dictionary, so Livre can still look days up.
        _Feriados = If(Feriados, New Dictionary(Of Date, String))
        Meses.Controls.Clear()
        For Each m In MesesAno.OrderBy(Function(x) x.Value).ThenBy(Function(x) x.Key)
            Meses.Controls.Add(Mes(New Date(m.Value, m.Key, 1)))
        Next
        If MostraLegenda Then
            Dim legenda As New FlowLayoutPanel With {.Width = 700, .Height = 30}
            ' One legend label for each distinct colour, taken from the first type with that
            ' colour. The name falls back to the initials.
            For Each t In Dias.Select(Function(a) a.TYPE).Where(Function(x) x IsNot Nothing).GroupBy(Function(x) x.ArgbColor).Select(Function(g) g.First)
                legenda.Controls.Add(New Label With {.Text = If(t.Nome, t.Sigla), .AutoSize = True, .BackColor = Drawing.Color.FromArgb(t.ArgbColor)})
            Next
            Meses.Controls.Add(legenda)
        End If
    End Sub

    Private Function Mes(primeiro As Date) As GroupBox
        Dim g As New GroupBox With {.Text = primeiro.ToString("MMMM yyyy", New Globalization.CultureInfo("pt-PT")), .Width = 230, .Height = 200}
        Dim grelha As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 7, .RowCount = 7}
        For Each d In {"S", "T", "Q", "Q", "S", "S", "D"}
            grelha.Controls.Add(New Label With {.Text = d, .Width = 28, .TextAlign = Drawing.ContentAlignment.MiddleCenter})
        Next
        ' Turns .NET's Sunday-first numbering into a Monday-first column. For example, Sunday (0)
        ' gives (0+6) Mod 7 = 6, and Wednesday (3) gives 2 blank cells before day 1.
        Dim coluna = (CInt(primeiro.DayOfWeek) + 6) Mod 7
        For i = 1 To coluna
            grelha.Controls.Add(New Label With {.Width = 28})
        Next
        For dia = 1 To Date.DaysInMonth(primeiro.Year, primeiro.Month)
            grelha.Controls.Add(Botao(New Date(primeiro.Year, primeiro.Month, dia)))
        Next
        g.Controls.Add(grelha)
        Return g
    End Function

    Private Function Botao(dia As Date) As Button
        ' Tag holds the date that Pinta and Botao_Click read back.
        Dim b As New Button With {.Text = CStr(dia.Day), .Width = 28, .Height = 22, .Tag = dia, .FlatStyle = FlatStyle.Flat}
        Pinta(b)
        AddHandler b.Click, AddressOf Botao_Click
        Return b
    End Function

    Private Function Livre(dia As Date) As Boolean
        Return dia.DayOfWeek <> DayOfWeek.Saturday AndAlso dia.DayOfWeek <> DayOfWeek.Sunday AndAlso Not _Feriados.ContainsKey(dia)
    End Function

    Private Sub Pinta(b As Button)
        Dim dia = CDate(b.Tag)
        Dim a As Apointment = Nothing
        ' A marked day with a type shows its colour even on a weekend or holiday. A marked day
        ' without a type falls through to grey or white.
        If _Marcados.TryGetValue(dia, a) AndAlso a.TYPE IsNot Nothing Then
            b.BackColor = Drawing.Color.FromArgb(a.TYPE.ArgbColor)
        ElseIf Not Livre(dia) Then
            b.BackColor = Drawing.Color.LightGray
        Else
            b.BackColor = Drawing.Color.White
        End If
    End Sub

    Private Sub Botao_Click(sender As Object, e As EventArgs)
        If _SoLeitura Then Exit Sub
        Dim b = DirectCast(sender, Button)
        Dim dia = CDate(b.Tag)
        Dim a As Apointment = Nothing
        If _Marcados.TryGetValue(dia, a) Then
            ' A marked day that cannot be edited is ignored entirely, with no callbacks.
            If Not a.CanEdit Then Exit Sub
            _Marcados.Remove(dia)
            Pinta(b)
            _PicouDia(dia, False)
        ElseIf Livre(dia) Then
            ' The new day has only a colour, with no name or initials, and the legend is rebuilt
            ' only by Populate.
            _Marcados(dia) = New Apointment With {.Data = dia, .CanEdit = True, .TYPE = New ApointmentType With {.ArgbColor = _CorAtual}}
            Pinta(b)
            _PicouDia(dia, True)
        End If
        If _Mudou IsNot Nothing Then _Mudou()
    End Sub

End Class
