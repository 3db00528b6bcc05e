Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>The music and dance teaching groups of a teacher (DadosIrsPosicaoRemuneratoria.btGrupoMusicaDanca), kept in the record's professional data.</summary>
Public Class JGrupoMusicaDanca
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised after the form closes, when dtoDadosSitProf already holds the chosen group codes.
    ''' </summary>
    Public Event GravouGrupo()

    ''' <summary>
    ''' Must be set before PopulateForm. Both the initial selections and the saved codes go through
    ''' this object.
    ''' </summary>
    Public Property dtoDadosSitProf As DTODadosFuncSitProfissional

    Friend WithEvents lblMusica As New Label With {.Text = "Grupo de Música", .AutoSize = True, .Location = New System.Drawing.Point(8, 10)}
    Friend WithEvents cmbMusica As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(120, 6), .Width = 280}
    Friend WithEvents lblDanca As New Label With {.Text = "Grupo de Dança", .AutoSize = True, .Location = New System.Drawing.Point(8, 40)}
    Friend WithEvents cmbDanca As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(120, 36), .Width = 280}
    Friend WithEvents btGravar As New Button With {.Text = "Gravar", .Location = New System.Drawing.Point(325, 70)}

    Public Sub New()
        Text = "Grupos de Música e Dança"
        ClientSize = New System.Drawing.Size(410, 100)
        Controls.AddRange(New System.Windows.Forms.Control() {lblMusica, cmbMusica, lblDanca, cmbDanca, btGravar})
    End Sub

    ''' <summary>
    ''' Fills Combo with a leading "--" item of ID 0, then one item per group shown as "(code)
    ''' description", and selects the item whose ID equals Valor. A stored code of 0 therefore shows
    ''' "--".
    ''' </summary>
    Private Shared Sub Preenche(Combo As ComboBox, Grupos As List(Of DTOGrupoDocencia), Valor As Integer)
        Dim t As New DataTable
        t.Columns.Add("ID", GetType(Integer))
        t.Columns.Add("Descricao", GetType(String))
        t.Rows.Add(0, "--")
        For Each g In Grupos
            t.Rows.Add(g.PK_CodigoGrupo, "(" & g.CodGrupo & ") " & g.DescricaoGrupo)
        Next
        ' SelectedValue is assigned only after the data source and both members are set, so there
        ' are IDs for it to match.
        Combo.DataSource = t.DefaultView
        Combo.DisplayMember = "Descricao"
        Combo.ValueMember = "ID"
        Combo.SelectedValue = Valor
    End Sub

    Public Sub PopulateForm()
        Dim s As New ComboBoxService
        Preenche(cmbMusica, s.DaListaCodigosGrupoMusica(True), dtoDadosSitProf.CodigoGrupo_Musica)
        Preenche(cmbDanca, s.DaListaCodigosGrupoDanca(True), dtoDadosSitProf.CodigoGrupo_Danca)
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' Having no selection saves 0, the same as choosing "--".
        dtoDadosSitProf.CodigoGrupo_Musica = If(cmbMusica.SelectedValue Is Nothing, 0, CInt(cmbMusica.SelectedValue))
        dtoDadosSitProf.CodigoGrupo_Danca = If(cmbDanca.SelectedValue Is Nothing, 0, CInt(cmbDanca.SelectedValue))
        ' The form is closed before the event, so handlers should read dtoDadosSitProf rather than
        ' the combo boxes.
        Close()
        RaiseEvent GravouGrupo()
    End Sub

End Class
