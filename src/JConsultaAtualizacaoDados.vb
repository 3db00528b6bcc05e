Imports Gizmox.WebGUI.Forms

''' <summary>A data-update request opened from the submissions list (TabAtualizacaoDados): the request's fields and documents (ctrAtualizacaoDados), for review or for reading.</summary>
Public Class JConsultaAtualizacaoDados
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents ctrAtualizacaoDados1 As New ctrAtualizacaoDados With {.Dock = DockStyle.Fill}

    Public Sub New()
        ClientSize = New System.Drawing.Size(900, 620)
        Controls.Add(ctrAtualizacaoDados1)
    End Sub

    Public Sub PopulateForm(FKPedidoAtualizacao As Integer, IDFuncionario As Integer, Docente As Boolean, Observacoes As String, DataSubmissao As Date,
                            SoLeitura As Boolean, Recusado As Boolean, MotivoRecusa As String)
        Text = "Pedido de atualização de dados de " & DataSubmissao.ToString("dd-MM-yyyy HH:mm")
        ctrAtualizacaoDados1.PopulateForm(FKPedidoAtualizacao, IDFuncionario, Docente, Observacoes, SoLeitura, Recusado, MotivoRecusa)
    End Sub

    ''' <summary>Once the request is accepted or refused the window closes.</summary>
    Private Sub ctrAtualizacaoDados1_GravouDados(Aceite As Boolean) Handles ctrAtualizacaoDados1.GravouDados
        Close()
    End Sub

End Class
