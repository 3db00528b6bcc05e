''' <summary>
''' The school's organic classification (Mozambique's public schools): chapter, division, ministry,
''' sector and sub-sector of the school record (Escola.EscolaCap/Div/Min/SE/Sub), edited and saved.
''' </summary>
Public Class JEscolasClassifOrganica
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Column names in the same order as _Rotulos. Index i pairs a column, its label and
    ''' _Caixas(i), so both arrays must stay the same length and order.
    ''' </summary>
    Private ReadOnly _Campos As String() = {InovarDal.DALPESSOAL.Escola.Columns.EscolaCap, InovarDal.DALPESSOAL.Escola.Columns.EscolaDiv,
        InovarDal.DALPESSOAL.Escola.Columns.EscolaMin, InovarDal.DALPESSOAL.Escola.Columns.EscolaSE, InovarDal.DALPESSOAL.Escola.Columns.EscolaSub}
    Private ReadOnly _Rotulos As String() = {"Capítulo", "Divisão", "Ministério", "Sector", "Subsector"}
    Private ReadOnly _Caixas As New List(Of Gizmox.WebGUI.Forms.TextBox)
    Private WithEvents btGravar As New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(150, 170), .Width = 90}
    Private _Escola As InovarDal.DALPESSOAL.Escola

    Public Sub New()
        Text = "Classificação Orgânica"
        ClientSize = New Size(260, 205)
        ' Each field gets a 30-pixel row: field 0 at y 10, field 4 at y 130, which leaves room for
        ' the button at y 170.
        For i = 0 To _Campos.Length - 1
            Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = _Rotulos(i), .Location = New Point(10, 13 + i * 30), .Width = 90})
            _Caixas.Add(New Gizmox.WebGUI.Forms.TextBox With {.Location = New Point(105, 10 + i * 30), .Width = 135})
            Controls.Add(_Caixas(i))
        Next
        Controls.Add(btGravar)
    End Sub

    Public Sub PopulateForm()
        ' Loads the current school's record and keeps it. PopulateForm must run before Gravar,
        ' because the click handler writes into this same _Escola.
        _Escola = New InovarDal.DALPESSOAL.Escola(UserHelper.IDDaEscola)
        For i = 0 To _Campos.Length - 1
            _Caixas(i).Text = _Escola.GetColumnValue(Of String)(_Campos(i))
        Next
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        For i = 0 To _Campos.Length - 1
            ' Text is trimmed, then written back into its matching column.
            _Escola.SetColumnValue(_Campos(i), Trim(_Caixas(i).Text))
        Next
        _Escola.Save(UserHelper.LogUtilizadorIP)
        ' Reloads the global variables after the save, so later screens read the new
        ' classification.
        Vars.Variaveis.CarregaVariaveisGlobais()
        Close()
    End Sub

End Class
