Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

''' <summary>The change log of a staff record (TabFiscal.LLLog): when, which part, what, by whom.</summary>
Public Class JLogIdentificacao
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents DGLog As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        ClientSize = New System.Drawing.Size(640, 320)
        Controls.Add(DGLog)
    End Sub

    ''' <summary>
    ''' Columns and rows are cleared and rebuilt on each call, so calling it again for another
    ''' person neither duplicates columns nor mixes logs. Each Data is shown to the minute, and the
    ''' other fields are passed through as the service returns them.
    ''' </summary>
    Public Sub PopulateForm(IDFuncionario As Integer, Processo As Integer, Nome As String)
        Text = "Alterações - " & Processo & " - " & Nome
        DGLog.Columns.Clear()
        For Each c In {"Data", "Campo", "Valor", "Descrição", "Utilizador"}
            DGLog.Columns.Add(c, c)
        Next
        DGLog.Rows.Clear()
        For Each r As DataRow In New PessoalServiceNew().DaListaLogAlteracoesIdentificacao(IDFuncionario).Rows
            DGLog.Rows.Add(CDate(r("Data")).ToString("dd-MM-yyyy HH:mm"), r("Campo"), r("Valor"), r("Descricao"), r("Utilizador"))
        Next
    End Sub

End Class
