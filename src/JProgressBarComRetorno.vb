Imports InovarServices.DALDTOs

''' <summary>A job run with its progress shown, then its result (the refusals, or that all went well): the staff export to SIGE 3.0.</summary>
Public Class JProgressBarComRetorno
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents ProgressBar1 As New System.Windows.Forms.ProgressBar With {.Dock = DockStyle.Top}
    Friend WithEvents txtResultado As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}

    Public Sub New()
        Text = "SIGE 3.0"
        Size = New Size(520, 320)
        Controls.Add(txtResultado)
        Controls.Add(ProgressBar1)
    End Sub

    ''' <summary>Sends the staff to SIGE 3.0 with the process-number prefixes and, when asked, their photos.</summary>
    Public Sub PopulateForm_ExpPessoalSige(Lista As List(Of DTOListaPessoal), PrefixoD As String, PrefixoND As String, AtualizarFoto As Boolean)
        ProgressBar1.Maximum = Lista.Count
        Dim erros As New List(Of String)
        For Each f In Lista
            erros.AddRange(New UtilsSige().ExportaPessoalSige3(New List(Of DTOListaPessoal) From {f}, PrefixoD, PrefixoND, AtualizarFoto, UserHelper.WebServiceSIGE3))
            ProgressBar1.Value += 1
        Next
        txtResultado.Text = If(erros.Count = 0, "Registo(s) Sincronizado(s) com Sucesso", String.Join(vbCrLf, erros))
    End Sub

End Class
