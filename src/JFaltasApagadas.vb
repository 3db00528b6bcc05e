' Lists deleted absences for one staff member within a chosen date range. PopulateForm stores the
' person key and resets both date pickers to today, so a search made before it is called uses the
' key's default of 0. The search button checks the range, then FillDGListaFaltas queries the
' service and rebuilds the grid.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports Pessoal.UiExtensions

Public Class JFaltasApagadas
    Inherits FormBase

    Private _FKPessoal As Integer = 0

    Public Sub PopulateForm(ByVal FKPessoal As Integer)
        Me.Cursor = Cursors.WaitCursor

        dtpDataInicioFalta.Value = Date.Now
        dtpDataFimFalta.Value = Date.Now

        _FKPessoal = FKPessoal

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub FillDGListaFaltas()
        Me.Cursor = Cursors.WaitCursor
        DGFaltas.Visible = False
        DGFaltas.Clear

        ' Only the date part is passed, so the times left on the pickers by Date.Now do not affect
        ' the query.
        Dim efDataInicio As Date = dtpDataInicioFalta.Value.Date
        Dim efDataFim As Date = dtpDataFimFalta.Value.Date

        Dim SFaltas As New FaltasServiceNew()
        For Each FF In SFaltas.GetFaltasApagadas(_FKPessoal, efDataInicio, efDataFim)

            ' The field holds abbreviation and description joined by "»", so "AB»Texto" gives "AB"
            ' and "Texto"; without a separator the description stays empty.
            Dim Words As String() = Split(FF.Abrevitura_Autorizacao, "»")
            Dim Descricao As String = ""
            Dim Abrevitura As String = ""

            If Words.Length >= 1 Then
                Abrevitura = Words(0)
            End If

            If Words.Length >= 2 Then
                Descricao = Words(1)
            End If

            'não mostrar faltas de assiduidade
            If Descricao.Contains("I9_") AndAlso UserHelper.TipoUtilizadorProgramaInovar = False Then
                Continue For
            End If

            DGFaltas.Rows.Add(New Object() {FF.Nome_Pessoal, FF.Pessoal_Docente, Descricao, Abrevitura, FF.Estado_Autorizacao})           ''INSERIR ITEM
            ' The row keeps the full service record in its Tag.
            DGFaltas.LastRow.Tag = FF
        Next

        DGFaltas.Visible = True

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
        ' Only dates are compared, so equal start and end days pass.
        If dtpDataInicioFalta.Value.Date > dtpDataFimFalta.Value.Date Then
            MyMsg.W("Intervalo de datas inválido")
            Exit Sub
        End If

        FillDGListaFaltas()
    End Sub
End Class
