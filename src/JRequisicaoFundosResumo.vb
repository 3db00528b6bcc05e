''' <summary>The summary of a funds request: its payments; a double-click edits a line's value in JEditReqFundosResumo.</summary>
Public Class JRequisicaoFundosResumo : Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' One service instance serves both the listing and the reload after an edit.
    ''' </summary>
    Private ServicoReqFundos As New InovarServices.Pessoal.RequisicaoFundosService
    ''' <summary>
    ''' The request id is kept so that the editor's save can reload the same request.
    ''' </summary>
    Private _PK As Integer
    Private WithEvents DGResumo As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Me.Text = "Resumo da requisição de fundos"
        Me.Size = New System.Drawing.Size(500, 300)
        DGResumo.Columns.Add("Legenda", "Legenda")
        DGResumo.Columns.Add("Valor", "Valor")
        DGResumo.Columns.Add("Data", "Data Pagamento")
        Me.Controls.Add(DGResumo)
    End Sub

    Public Sub PopulateForm(PK_RequisicaoFundos As Integer)
        _PK = PK_RequisicaoFundos
        DGResumo.Rows.Clear()
        ' Each row's source DataRow is kept in its Tag, so the double-click reads the unformatted
        ' value and the line's key instead of the formatted cell text.
        For Each r As DataRow In ServicoReqFundos.GetRequisicaoFundosResumo(_PK).Rows
            ' A missing payment date shows as an empty cell.
            Dim i = DGResumo.Rows.Add(r("Legenda"), Utils.FormatarTexto2CasaDecimais(r("Valor")), If(IsDBNull(r("Data_Pagamento")), "", CDate(r("Data_Pagamento")).ToString("dd-MM-yyyy")))
            DGResumo.Rows(i).Tag = r
        Next
    End Sub

    Private Sub DGResumo_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGResumo.CellDoubleClick
        ' With no current row the double-click does nothing.
        If DGResumo.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRow = DGResumo.CurrentRow.Tag
        Dim F As New JEditReqFundosResumo
        ' The reload is hooked before the editor opens, so a save there refreshes this grid from
        ' the service.
        AddHandler F.GravouDados, Sub() PopulateForm(_PK)
        ' The editor gets the line's key, its value as a number and its legend, with a null legend
        ' turned into an empty string.
        F.PopulateForm(CInt(r("PK_RequisicaoFundos_Resumo")), CDbl(r("Valor")), VencimentosText(r("Legenda")))
        F.ShowDialog()
    End Sub

    Private Shared Function VencimentosText(v As Object) As String
        Return If(IsDBNull(v), "", CStr(v))
    End Function

End Class
