' Loads, shows and saves the provision (provimento) and the teaching school of one staff member.
' PopulateForm stores the staff key, fills the school combo, picks one of three lists for the
' provision combo, then preselects both from the stored data. Each combo value is a composite
' string: provision values join key and code with "#", school values with "##". SaveDados splits
' these back and sends them to the service with the stored key, so PopulateForm must run first.
#Region "Imports"

Imports InovarMais.Utilizadores.UI
Imports InovarServices
Imports InovarServices.DALDTOs

#End Region
Public Class CtrProvimentoEscola
    Inherits UserControlWithAnoLectivo

#Region "Variáveis"
    ''' <summary>
    ''' Set only by PopulateForm and read by SaveDados; it stays 0 until PopulateForm runs.
    ''' </summary>
    Private _FKPessoal As Integer = 0
    Private sPessoal As New InovarServices.Pessoal.PessoalService
    Private sPNew As New InovarServices.Pessoal.PessoalServiceNew
    Private ServicoComboBox As New GLOBAL_.ComboBoxService
    Private sEscola As New InovarServices.Pessoal.DadosEscolaService
#End Region

#Region "Métodos"

    Public Function SaveDados() As Boolean

        ' When either combo has no selection, nothing is saved and the caller gets False instead
        ' of an exception.
        If Me.CmbProvimento.SelectedItem Is Nothing Then Return False
        If Me.CmbEscolaOndeLecciona.SelectedItem Is Nothing Then Return False
        ' Splits the "key#code" provision value, so "12#ABC" gives key 12 and code "ABC", and the
        ' "--" row's "0#0" gives key 0 and code "0".
        Dim ValArray2() As String = Split(CStr(CmbProvimento.SelectedValue), "#")
        Dim pKProvimento As Integer = CInt(ValArray2(0))
        Dim codigoProvimentoME As String = ValArray2(1)


        ' School values use "##", so "7##1234" gives key 7. The school code part is not used when
        ' saving.
        Dim ValArray() As String = Split(CStr(CmbEscolaOndeLecciona.SelectedValue), "##")
        Dim pKEscola As Integer = CInt(ValArray(0))
        Dim NomeEscola = CmbEscolaOndeLecciona.GetItemText(CmbEscolaOndeLecciona.SelectedItem)
        Dim isAgrupamento = False
        ' InStr returns a position, and any non-zero position counts as True. The agrupamento flag
        ' therefore comes from the displayed school name, matched without regard to case.
        If (InStr(UCase(NomeEscola), "AGRUPAMENTO DE ESCOLAS", CompareMethod.Text)) Then
            isAgrupamento = True
        End If
        sPNew.SaveDadosFuncProvimento_Escola(Me._FKPessoal, pKProvimento, codigoProvimentoME, isAgrupamento, pKEscola, UserHelper.LogUtilizadorIP)
        Return True
    End Function
    Public Sub FillProvimento(ByVal PK As String)
        Me.CmbProvimento.SelectedValue = PK

    End Sub
    Public Sub FillEscola(ByVal PK As String)
        Me.CmbEscolaOndeLecciona.SelectedValue = PK

    End Sub
    Public Sub PopulateForm(ByVal FKPessoal As Integer, ByVal Processo As Integer, ByVal Nome As String, ByVal Docente As Boolean)
        ' isQZP is always True, so the test below only checks whether VerificaDocentedoQZP
        ' returned True for the category.
        Dim isQZP As Boolean = True
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Me._FKPessoal = FKPessoal

        Dim dadosProfissional As DTODadosFuncSitProfissional = sPNew.GetDadosIdentificacao_Profissional(FKPessoal)

        Me.lblProcesso.Text = CStr(Processo)
        Me.lblNome.Text = Nome
        Me.ToolTip1.SetToolTip(Me.lblProcesso, dadosProfissional.Situacao)
        Me.ToolTip1.SetToolTip(Me.lblNome, dadosProfissional.Situacao)

        Me.CarregaComboEscolaLecciona()
        ' Teachers in a QZP category get the QZP list and other teachers get the school list.
        ' Non-teachers get districts when the continent flag is set, and the school list
        ' otherwise.
        If Docente Then
            If isQZP = sPessoal.VerificaDocentedoQZP(dadosProfissional.FK_CategoriaProfissional) Then
                Me.CarregaComboProvimentoQZP()
            Else
                Me.CarregaComboProvimentoEscola()

            End If
        Else
            If UserHelper.EscolaEscolaContinente = True Then
                Me.CarregaComboProvimentoDistritos()
            Else
                Me.CarregaComboProvimentoEscola()
            End If
        End If

        ' Runs after the lists are loaded and rebuilds the value in the same "##" format as the
        ' combo IDs, so it can match a loaded row.
        Me.CmbEscolaOndeLecciona.SelectedValue = CStr(dadosProfissional.FK_EscolaLecciona) & "##" & sEscola.GetCodigoEscolaMISI(dadosProfissional.FK_EscolaLecciona, dadosProfissional.EscolaExerce_Agrupamento)
        ' Uses the same "key#code" format as the provision lists.
        Me.CmbProvimento.SelectedValue = CStr(dadosProfissional.FK_Provimento) & "#" & dadosProfissional.CodigoProvimento_ME

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub
    Private Sub CarregaComboEscolaLecciona()
        Dim ds As New DataTable
        ds.Columns.Add("ID", GetType(String))
        ds.Columns.Add("Descricao", GetType(String))
        ds.AcceptChanges()

        ' Each school ID is "key##code", ordered by name before the rows are added.
        For Each Row In ServicoComboBox.DaListaEscolasProvimento(UserHelper.EscolaIDConcelhoEscola).OrderBy(Function(x) x.Nome)

            ds.Rows.Add(CStr(Row.PK_Escola) & "##" & Row.CodEscola, Row.Nome)
            ds.AcceptChanges()
        Next

        Me.CmbEscolaOndeLecciona.DataSource = ds.DefaultView
        Me.CmbEscolaOndeLecciona.DisplayMember = "Descricao"
        Me.CmbEscolaOndeLecciona.ValueMember = "ID"
        Me.CmbEscolaOndeLecciona.SelectedItem = -1
    End Sub
    Private Sub CarregaComboProvimentoEscola()

        Dim ds As New DataTable
        ds.Columns.Add("ID", GetType(String))
        ds.Columns.Add("Descricao", GetType(String))
        ds.AcceptChanges()

        'Vazio
        ds.Rows.Add("0#0", "--")
        ds.AcceptChanges()

        'Todas a Escolas
        Dim ListaEscolas As List(Of DTOEscolas)
        ListaEscolas = ServicoComboBox.DaListaEscolasProvimento(UserHelper.EscolaIDConcelhoEscola)
        ' Sorted with ComparadorDTOEscolas rather than by name as in the school combo.
        ListaEscolas.Sort(New ComparadorDTOEscolas)

        If UserHelper.EscolaEscolaContinente = True Then
            For Each row In ListaEscolas

                ds.Rows.Add(CStr(row.PK_Escola) & "#" & row.CodEscola, row.Nome)
                ds.AcceptChanges()
            Next
        Else
            For Each row In ListaEscolas
                Dim Nome As String = ""
                Dim Sigla As String = ""

                ' Moves the part from " (" onward to the front. For "ESC X (ABC)", InStr gives 6,
                ' so Mid starts at 7 and takes "(ABC)". Replace then leaves "ESC X ", and the row
                ' shows "(ABC) ESC X ". Without " (", InStr gives 0, so the whole name is kept and
                ' Sigla is empty.
                Nome = Mid(row.Nome, InStr(row.Nome, " (", CompareMethod.Text) + 1, Len(row.Nome))
                Sigla = Replace(row.Nome, Nome, "")

                ds.Rows.Add(CStr(row.PK_Escola) & "#" & row.CodEscola, Nome & " " & Sigla)
                ds.AcceptChanges()
            Next row
        End If

        Me.CmbProvimento.DropDownWidth = 500
        Me.CmbProvimento.DataSource = ds.DefaultView
        Me.CmbProvimento.DisplayMember = "Descricao"
        Me.CmbProvimento.ValueMember = "ID"
        Me.CmbProvimento.SelectedItem = -1
    End Sub
    Private Sub CarregaComboProvimentoQZP()
        Dim ds As New DataTable
        ds.Columns.Add("ID", GetType(String))
        ds.Columns.Add("Descricao", GetType(String))
        ds.AcceptChanges()

        For Each row In ServicoComboBox.DaListaQZP(UserHelper.EscolaEscolaContinente)

            ' Each row shows as "(number) name", with the value in "key#code" form.
            ds.Rows.Add(CStr(row.PK_QZP) & "#" & row.CodQZP, "(" & row._NumeroQZP & ") " & row.QZP)
            ds.AcceptChanges()
        Next

        Me.CmbProvimento.DropDownWidth = 500
        Me.CmbProvimento.DataSource = ds.DefaultView
        Me.CmbProvimento.DisplayMember = "Descricao"
        Me.CmbProvimento.ValueMember = "ID"
        Me.CmbProvimento.SelectedItem = -1

    End Sub

    Private Sub CarregaComboProvimentoDistritos()

        Dim ds As New DataTable
        ds.Columns.Add("ID", GetType(String))
        ds.Columns.Add("Descricao", GetType(String))
        ds.AcceptChanges()

        For Each row In ServicoComboBox.DaListaDistritos()

            ds.Rows.Add(CStr(row.PK_Distrito) & "#" & row.Codigo_ME, row.Distrito)
            ds.AcceptChanges()
        Next

        ' This list uses a narrower dropdown than the school and QZP lists, which use 500.
        Me.CmbProvimento.DropDownWidth = 157
        Me.CmbProvimento.DataSource = ds.DefaultView
        Me.CmbProvimento.DisplayMember = "Descricao"
        Me.CmbProvimento.ValueMember = "ID"
        Me.CmbProvimento.SelectedItem = -1


    End Sub

#End Region

End Class
