Imports Gizmox.WebGUI.Forms

''' <summary>The person's holiday request days that were refused, with the reason.</summary>
Public Class JPedidoFeriasRecusadas
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly DGPedidos As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Text = "PEDIDOS DE FÉRIAS RECUSADOS"
        Size = New Drawing.Size(560, 360)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(DGPedidos)
    End Sub

    ''' <summary>
    ''' Adds the three columns and then one row per refused day, with the day as dd-MM-yyyy and the
    ''' type and observations as given. The columns are not cleared, so each instance is filled
    ''' once. An empty list leaves only the headers.
    ''' </summary>
    Public Sub PopulateForm(Pedidos As List(Of InovarServices.Pessoal.AutorizarAprovarValidarService.DtoPedidoFeriasRecusado))
        DGPedidos.Columns.Add("Dia", "Dia")
        DGPedidos.Columns.Add("Tipo", "Tipo")
        DGPedidos.Columns.Add("Observacoes", "Observações")
        For Each p In Pedidos
            DGPedidos.Rows.Add(p._DiaFalta.ToString("dd-MM-yyyy"), p._TipoFalta, p._Observacoes)
        Next
    End Sub

End Class
