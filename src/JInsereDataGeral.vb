Imports Gizmox.WebGUI.Forms

''' <summary>Asks for one date (a service period's start or end, JTempoServico): shows what the field holds or suggests, and hands back the date typed as dd-MM-yyyy.</summary>
Public Class JInsereDataGeral
    Inherits InovarMais.Core.Web.FormBase

    Public Event NovaData(Data As String)

    Private _PermiteVazio As Boolean

    Friend WithEvents lblData As New Label With {.AutoSize = True, .Location = New System.Drawing.Point(8, 11)}
    Friend WithEvents txtData As New TextBox With {.Name = "txtData", .Location = New System.Drawing.Point(130, 8), .Width = 120}
    Friend WithEvents btOK As New Button With {.Name = "btOK", .Text = "OK", .Location = New System.Drawing.Point(175, 40)}

    Public Sub New()
        Text = "Data"
        ClientSize = New System.Drawing.Size(260, 72)
        Controls.AddRange(New System.Windows.Forms.Control() {lblData, txtData, btOK})
    End Sub

    ''' <summary>PermiteVazio: an empty date is handed back as "" (clearing the field).</summary>
    Public Sub PopulateForm(Titulo As String, Data As String, PermiteVazio As Boolean)
        lblData.Text = Titulo
        _PermiteVazio = PermiteVazio
        Dim d As Date
        If Not Data.Contains("-") AndAlso Date.TryParse(Data, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, d) Then Data = d.ToString("dd-MM-yyyy")
        txtData.Text = Data
    End Sub

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click
        Dim Data = ""
        If Trim(txtData.Text) <> "" OrElse Not _PermiteVazio Then
            If Not Utils.ValidaDatasCaixas(lblData.Text, txtData, True) Then Exit Sub
            Data = Utils.CDateMinha(txtData.Text).ToString("dd-MM-yyyy")
        End If
        Close()
        RaiseEvent NovaData(Data)
    End Sub

End Class
