Imports InovarMais.Core

''' <summary>The history of one setting (ConfigLogAlteracoes, written by ConfiguracoesService.GravaConfiguracoes): when, who, and the value before and after.</summary>
Public Class JLogAlteracoesConfig
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly DGLog As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "Alterações"
        ClientSize = New Size(640, 360)
        Controls.Add(DGLog)
    End Sub

    ''' <summary>
    ''' Shows one key's changes, newest first. The primary key orders changes that share the same
    ''' Data, so their order stays stable. The backquoted aliases give the grid column titles with
    ''' spaces.
    ''' </summary>
    Public Sub PopulateForm(chave As String)
        Text = "Alterações - " & chave
        DGLog.DataSource = SQL.Q(SQL.BdItem.Pessoal, "SELECT Data, Utilizador, ValorAnterior AS `Valor anterior`, ValorNovo AS `Valor novo` FROM ConfigLogAlteracoes WHERE Chave = @c ORDER BY Data DESC, Pk_ConfigLogAlteracoes DESC",
                                 SQL.Parameter("c", chave))
    End Sub

End Class
