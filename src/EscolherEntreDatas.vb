''' <summary>
''' Lets the user choose a start and end date, rejects a start later than the end, then raises
''' PodeImprimir with both dates and closes.
''' </summary>
Public Class EscolherEntreDatas
    Inherits InovarMais.Core.Web.FormBase

    Public Sub PopulateForm()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Both pickers start at the current moment, so the default range passes the check below.
        dtpDataInicio.Value = DateTime.Now
        dtpDataFim.Value = DateTime.Now

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtImprimir.Click
        ' Compares the full values, time included, although only the date parts are passed on.
        If dtpDataInicio.Value > dtpDataFim.Value Then
            Utils.MostraMessageBox("Validação", "A data de início não pode ser maior que a data de fim.")
            Return
        End If

        RaiseEvent PodeImprimir(dtpDataInicio.Value.Date, dtpDataFim.Value.Date)

        Dispose()
        Close()
    End Sub

    Public Event PodeImprimir(ByVal DataInicio As Date, ByVal DataFim As Date)

End Class
