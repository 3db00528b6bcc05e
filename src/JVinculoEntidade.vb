Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>The bond of a non-teaching staff member to the employing entity (DadosIrsPosicaoRemuneratoria.btVinculoEntidade), kept in the record's professional data.</summary>
Public Class JVinculoEntidade
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised only after the chosen bond has been written into dtoDadosSitProf and the form has
    ''' closed. A listener that reads that object therefore sees the new value.
    ''' </summary>
    Public Event GravouVinculo()

    ''' <summary>
    ''' Must be set before PopulateForm, which reads _VinculoEntidadeME from it to preselect the
    ''' combo. Saving writes back into this same object and nowhere else.
    ''' </summary>
    Public Property dtoDadosSitProf As DTODadosFuncSitProfissional

    Friend WithEvents lblVinculo As New Label With {.Text = "Vínculo à entidade", .AutoSize = True, .Location = New System.Drawing.Point(8, 10)}
    Friend WithEvents cmbVinculo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(120, 6), .Width = 280}
    Friend WithEvents btGravar As New Button With {.Text = "Gravar", .Location = New System.Drawing.Point(325, 40)}

    Public Sub New()
        Text = "Vínculo à entidade"
        ClientSize = New System.Drawing.Size(410, 70)
        Controls.AddRange(New System.Windows.Forms.Control() {lblVinculo, cmbVinculo, btGravar})
    End Sub

    ''' <summary>The non-teaching bonds, the record's own selected.</summary>
    Public Sub PopulateForm()
        Dim t As New DataTable
        t.Columns.Add("ID", GetType(Integer))
        t.Columns.Add("Descricao", GetType(String))
        ' The row with ID 0 stands for no bond chosen. A stored value of 0 therefore shows "--",
        ' and clearing the choice saves 0.
        t.Rows.Add(0, "--")
        ' The False argument and the two school flags are passed to the service, which decides
        ' which bonds are listed after the "--" row.
        For Each v In New ComboBoxService().DaListaVinculos(False, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola)
            t.Rows.Add(v.PK_Vinculo, v.Vinculo)
        Next
        cmbVinculo.DataSource = t.DefaultView
        cmbVinculo.DisplayMember = "Descricao"
        cmbVinculo.ValueMember = "ID"
        cmbVinculo.SelectedValue = dtoDadosSitProf._VinculoEntidadeME
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' With no selection the bond is saved as 0, the same ID as the "--" row. The form closes
        ' before the event is raised.
        dtoDadosSitProf._VinculoEntidadeME = If(cmbVinculo.SelectedValue Is Nothing, 0, CInt(cmbVinculo.SelectedValue))
        Close()
        RaiseEvent GravouVinculo()
    End Sub

End Class
