Imports System.Web
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Extensions
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''' The staff area (menu Pessoal) of the services and administrators: the staff list (active or inactive), the search by
''' process number, NIF, ID document or words of the name, a new record, the record itself (TabsPessoal) and the
''' staff reports (BarraImpressoesIdentificacao; the absence maps, BarraImpressoesFaltas, for teachers and non-teaching staff).
''' </summary>
Public Class MenuPessoal
    Inherits UserControlWithAnoLectivo

    Public Event PessoalSeleccionadoChanged(IDFuncionario As Integer)

    Friend WithEvents SplitContainer1 As New SplitContainer With {.Dock = DockStyle.Fill, .Size = New System.Drawing.Size(1000, 600), .FixedPanel = FixedPanel.Panel1, .SplitterDistance = 300}
    Friend WithEvents Label1 As New Label With {.Text = "Procurar", .AutoSize = True, .Location = New System.Drawing.Point(3, 6)}
    Friend WithEvents TxtNumeroProcesso As New TextBox With {.Location = New System.Drawing.Point(60, 3), .Width = 150}
    Friend WithEvents btnPesquisa As New Button With {.Text = "?", .Location = New System.Drawing.Point(214, 2), .Width = 26}
    Friend WithEvents btNovo As New Button With {.Text = "Novo", .Location = New System.Drawing.Point(244, 2), .Width = 50}
    Friend WithEvents chkInativo As New CheckBox With {.Text = "Inactivos", .Location = New System.Drawing.Point(3, 28)}
    Friend WithEvents DGListaProfessores As New DataGridView With {.Name = "DGListaProfessores", .Location = New System.Drawing.Point(3, 52), .Size = New System.Drawing.Size(292, 500),
                                                                   .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend WithEvents BarraImpressoesIdentificacao1 As New BarraImpressoesIdentificacao With {.Dock = DockStyle.Top}
    Friend WithEvents BarraImpressoesFaltas1 As New BarraImpressoesFaltas With {.Dock = DockStyle.Top}
    Friend WithEvents TabPPessoal1 As New TabsPessoal With {.Dock = DockStyle.Fill}

    Private ReadOnly ServicoPessoal As New PessoalService
    Private Inicio As Boolean = True
    Private _ListaP As New List(Of DTOListaPessoal)

    Public Sub New()
        DGListaProfessores.Columns.Add("Processo", "Proc.")
        DGListaProfessores.Columns.Add("Nome", "Nome")
        DGListaProfessores.Columns.Add("Docente", "D")
        SplitContainer1.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Label1, TxtNumeroProcesso, btnPesquisa, btNovo, chkInativo, DGListaProfessores})
        SplitContainer1.Panel2.Controls.Add(TabPPessoal1)
        SplitContainer1.Panel2.Controls.Add(BarraImpressoesIdentificacao1)
        SplitContainer1.Panel2.Controls.Add(BarraImpressoesFaltas1)
        Controls.Add(SplitContainer1)
    End Sub

    Public Sub PopulateForm()
        Inicio = True
        Vars.Variaveis.PreencheDadosUtilizador(UserHelper.Roles, CType(HttpContext.Current.Session("MyUserName"), String))
        AnoCivil = UserHelper.AnoCivilPrograma
        Anolectivo = UserHelper.AnoLetivoAtivoNaSessao
        UserHelper.AnoCivilAtivoNaSessao = AnoCivil
        BarraImpressoesIdentificacao1.Populate()
        ' Teachers and non-teaching staff (multi-currency schools) have the absence maps, which the identification bar hides from them.
        BarraImpressoesFaltas1.Populate()
        BarraImpressoesFaltas1.Visible = UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente
        AjustaBarra()
        TabPPessoal1.Visible = False
        FillDGListaPessoal()
        Inicio = False
    End Sub

    ''' <summary>The active (or, with Inactivos ticked, the inactive) staff; one alone is opened straight away.</summary>
    Public Sub FillDGListaPessoal()
        DGListaProfessores.Rows.Clear()
        _ListaP = ServicoPessoal.DaListaPessoal(Not chkInativo.Checked, 0)
        For Each BE In _ListaP
            DGListaProfessores.Rows(DGListaProfessores.Rows.Add(BE.NumProcesso, BE.Nome, BE.Docente)).Tag = BE
        Next
        If _ListaP.Count = 1 Then SeleccionaLinha(0)
    End Sub

    Private Sub SeleccionaLinha(Linha As Integer)
        DGListaProfessores.CurrentCell = DGListaProfessores.Rows(Linha).Cells(1)
        AbreFicha(CType(DGListaProfessores.Rows(Linha).Tag, DTOListaPessoal).PK_Pessoal)
    End Sub

    Private Sub AbreFicha(IDFuncionario As Integer)
        Cursor = Cursors.WaitCursor
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = IDFuncionario
        TabPPessoal1.AnoCivil = UserHelper.AnoCivilAtivoNaSessao
        TabPPessoal1.Anolectivo = Anolectivo
        TabPPessoal1.PopulateForm(IDFuncionario, False)
        TabPPessoal1.Visible = True
        Cursor = Cursors.Default
        If IDFuncionario <> 0 Then RaiseEvent PessoalSeleccionadoChanged(IDFuncionario)
    End Sub

    Private Sub DGListaProfessores_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaProfessores.CellClick
        If e.RowIndex >= 0 Then AbreFicha(CType(DGListaProfessores.Rows(e.RowIndex).Tag, DTOListaPessoal).PK_Pessoal)
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        AbreFicha(0)
    End Sub

    Private Sub chkInativo_Click(sender As Object, e As EventArgs) Handles chkInativo.Click
        If Not Inicio Then FillDGListaPessoal()
    End Sub

    Private Sub TxtNumeroProcesso_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
        If Trim(TxtNumeroProcesso.Text) <> "" AndAlso Not Inicio Then AplicaFiltro()
    End Sub

    Private Sub btnPesquisa_Click(sender As Object, e As EventArgs) Handles btnPesquisa.Click
        If Trim(TxtNumeroProcesso.Text) <> "" AndAlso Not Inicio Then AplicaFiltro()
    End Sub

    ''' <summary>
    ''' A number opens the record with that process number or NIF, or lists the records whose ID document holds it;
    ''' words match the records whose name has each word, whole or as a word's start, accents and case aside. Several
    ''' hits go to JResultadosDaPesquisa.
    ''' </summary>
    Private Sub AplicaFiltro()
        Dim texto = Trim(TxtNumeroProcesso.Text)
        Dim lista As New List(Of DTOProcuraPessoal)
        If IsNumeric(texto) Then
            Dim n = CLng(texto)
            Dim exato = _ListaP.FindIndex(Function(p) p.NumProcesso = n OrElse p.NIF_Funcionario = CStr(n))
            If exato >= 0 Then
                SeleccionaLinha(exato)
                Exit Sub
            End If
            For Each p In _ListaP.Where(Function(x) x.Campo_Extra.Contains(texto))
                lista.Add(New DTOProcuraPessoal(p.PK_Pessoal, p.NumProcesso, "Doc. Identificação: " & p.Campo_Extra, p.Nome, p.Docente))
            Next
        Else
            Dim palavras = StringExt.StripAccents(texto).ToUpper().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            For Each p In _ListaP
                Dim nome = StringExt.StripAccents(p.Nome).ToUpper().Split(" "c)
                If palavras.All(Function(w) nome.Any(Function(x) x.StartsWith(w))) Then
                    lista.Add(New DTOProcuraPessoal(p.PK_Pessoal, p.NumProcesso, "", p.Nome, p.Docente))
                End If
            Next
        End If
        If lista.Count = 0 Then
            Utils.MostraMessageBox("Procurar", "Não foram encontrados registos.")
        ElseIf lista.Count = 1 Then
            SeleccionaPessoal(lista(0).Processo)
        Else
            Dim t As New JResultadosDaPesquisa With {.Lista_Resultados = lista}
            AddHandler t.EscolheuElemento, AddressOf SeleccionaPessoal
            t.PopulateForm()
            t.ShowDialog()
        End If
    End Sub

    Private Sub SeleccionaPessoal(Processo As Integer)
        Dim i = _ListaP.FindIndex(Function(p) p.NumProcesso = Processo)
        If i >= 0 Then SeleccionaLinha(i)
    End Sub

    ''' <summary>The list, filled again, keeps the saved person's row as the current one (refilling makes its first row current), and the report bar prints for that person.</summary>
    Private Sub TabPPessoal1_GravouFicha(IDFuncionario As Integer) Handles TabPPessoal1.GravouFicha
        FillDGListaPessoal()
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = IDFuncionario
        Dim i = _ListaP.FindIndex(Function(p) p.PK_Pessoal = IDFuncionario)
        If i >= 0 Then DGListaProfessores.CurrentCell = DGListaProfessores.Rows(i).Cells(1)
        RaiseEvent PessoalSeleccionadoChanged(IDFuncionario)
    End Sub

    Private Sub TabPPessoal1_ListaPessoalMudou() Handles TabPPessoal1.ListaPessoalMudou
        FillDGListaPessoal()
    End Sub

    ''' <summary>The report bar takes the rows its buttons need in the record's width, so that every button shows (the WebGUI page grows with it).</summary>
    Private Sub AjustaBarra() Handles BarraImpressoesIdentificacao1.Resize
        Dim Painel = BarraImpressoesIdentificacao1.FlowLayoutPanel1
        Painel.Height = Painel.GetPreferredSize(New System.Drawing.Size(Painel.Width, 0)).Height
        BarraImpressoesIdentificacao1.Height = Painel.Bottom
    End Sub

End Class
