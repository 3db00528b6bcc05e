''' <summary>
''' Gestão » SIOE: the DGAEP/SIOE maps 3.1, 3.2, 3.3 (TabQuadro31 by TipoQuadro), 4 and 5 for a
''' reference year and month (the active civil year and the current month to begin with); each
''' map loads when its tab is first shown and again when the period changes.
''' </summary>
Public Class MenuDGAEP
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Gestão"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "DGAEP"
        End Get
    End Property

    ''' <summary>
    ''' Both period combos use DropDownList, so only listed values can be chosen, and CarregaQuadro
    ''' can cast their selections without checking. The tab control sits 34 px down, below the
    ''' Ano/Mês row.
    ''' </summary>
    Private WithEvents cmbAno As New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(45, 6), .Width = 70, .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
    Private WithEvents cmbMes As New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(160, 6), .Width = 110, .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
    Private WithEvents TabMapas As New Gizmox.WebGUI.Forms.TabControl With {.Location = New Point(0, 34), .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}
    ''' <summary>
    ''' Index i here matches tab i: indexes 0 to 2 hold TabQuadro31, 3 holds TabQuadro4 and 4 holds
    ''' TabQuadro5. CarregaQuadro casts by this index.
    ''' </summary>
    Private ReadOnly Quadros As New List(Of System.Windows.Forms.Control)
    ''' <summary>
    ''' Holds the tab indexes already loaded for the current period. Clearing it makes each tab
    ''' reload the next time it is shown.
    ''' </summary>
    Private ReadOnly Carregados As New HashSet(Of Integer)
    ''' <summary>
    ''' Starts True, so nothing loads before PopulateForm. While True, it blocks CarregaQuadro and
    ''' the period handler as the combos are filled.
    ''' </summary>
    Private Inicio As Boolean = True

    Public Sub New()
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Ano", .Location = New Point(8, 9), .Width = 35})
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Mês", .Location = New Point(125, 9), .Width = 35})
        Controls.AddRange({cmbAno, cmbMes, TabMapas})
        Dim titulos = {"Quadro 3.1", "Quadro 3.2", "Quadro 3.3", "Quadro 4", "Quadro 5"}
        For i = 0 To 4
            ' The inner CType gives both branches of the nested If a common type.
            Dim q As System.Windows.Forms.Control = If(i < 3, New TabQuadro31(), If(i = 3, CType(New TabQuadro4(), System.Windows.Forms.Control), New TabQuadro5()))
            q.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
            Quadros.Add(q)
            Dim pagina As New Gizmox.WebGUI.Forms.TabPage With {.Text = titulos(i), .Name = "tabQuadro" & i}
            pagina.Controls.Add(q)
            TabMapas.TabPages.Add(pagina)
        Next
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' Each side is at least 100 px. A height of 120 gives 100, not 86.
        TabMapas.Size = New Size(Math.Max(100, Width), Math.Max(100, Height - 34))
    End Sub

    Public Sub PopulateForm()
        Inicio = True
        ' Falls back to today's year when the session has no active civil year (0 or less).
        Dim ano = If(UserHelper.AnoCivilAtivoNaSessao > 0, UserHelper.AnoCivilAtivoNaSessao, Date.Today.Year)
        cmbAno.Items.Clear()
        ' Six entries, from ano-5 up to ano.
        For a = ano - 5 To ano
            cmbAno.Items.Add(a)
        Next
        cmbAno.SelectedItem = ano
        cmbMes.Items.Clear()
        For m = 1 To 12
            cmbMes.Items.Add(New ListItemMes With {.Mes = m})
        Next
        ' Month m sits at index m-1, so the current month is preselected.
        cmbMes.SelectedIndex = Date.Today.Month - 1
        Inicio = False
        ' Runs after Inicio is False, so only the visible tab loads now.
        Carregados.Clear()
        CarregaQuadro(TabMapas.SelectedIndex)
    End Sub

    ''' <summary>Loads map i for the chosen year and month (the exits of maps 4 and 5 as of no fixed date).</summary>
    Private Sub CarregaQuadro(i As Integer)
        ' A negative index means no tab is selected.
        If Inicio OrElse i < 0 OrElse Carregados.Contains(i) Then Exit Sub
        Dim ano = CInt(cmbAno.SelectedItem), mes = CType(cmbMes.SelectedItem, ListItemMes).Mes
        Select Case i
            ' Tab i gets map number i+1, so tab 0 gets 1.
            Case 0, 1, 2 : CType(Quadros(i), TabQuadro31).PopulateForm(ano, mes, i + 1)
            Case 3 : CType(Quadros(i), TabQuadro4).PopulateForm(ano, mes, Date.MinValue)
            Case 4 : CType(Quadros(i), TabQuadro5).PopulateForm(ano, mes, Date.MinValue)
        End Select
        ' Marked only after a successful load. If PopulateForm throws, the tab is tried again the
        ' next time it is shown.
        Carregados.Add(i)
    End Sub

    Private Sub TabMapas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabMapas.SelectedIndexChanged
        CarregaQuadro(TabMapas.SelectedIndex)
    End Sub

    Private Sub Periodo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedIndexChanged, cmbMes.SelectedIndexChanged
        If Inicio Then Exit Sub
        ' A new period makes every loaded tab stale. The other tabs reload when next shown.
        Carregados.Clear()
        CarregaQuadro(TabMapas.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The month combo shows the month name from ToString, while Mes holds the value 1 to 12.
    ''' </summary>
    Private Class ListItemMes
        Public Mes As Integer
        Public Overrides Function ToString() As String
            Return Utils.DaNomeMes(Mes)
        End Function
    End Class

End Class
