' Lets the user choose who signs a declaration and enter its text, then passes both to a listener
' through PodeImprimir. PopulateForm fills the combo first; btImprimir_Click checks that a choice
' was made, takes the body type and the person's name from the selected item, closes the form and
' raises the event.
Imports Gizmox.WebGUI.Forms

Public Class JEscolherFuncionariosPE011_Email

    Public Delegate Sub PodeImprimirEventHandler(ByVal TipoOrgaoGestao As String, ByVal NomeOrgaoGestao As String, TextoDeclaracao As String)
    Public Event PodeImprimir As PodeImprimirEventHandler

    ''' <summary>
    ''' Preenche o CmbResponsavel
    ''' </summary>
    Private Sub PreencheComboResponsavel()

        Dim ServUtl As New InovarServices.GLOBAL_.UtilService
        Dim DT As New DataTable

        DT.Columns.Add("ID", GetType(String))
        DT.Columns.Add("Value", GetType(String))
        DT.AcceptChanges()
        ' Each row's ID is the body type, and its display text adds the person's name in
        ' parentheses.
        DT.Rows.Add(UserHelper.EscolaNomeTipoOrgaoExecutivo, UserHelper.EscolaNomeTipoOrgaoExecutivo & " (" & UserHelper.EscolaNomePresidente & ")")
        DT.Rows.Add(UserHelper.EscolaNomeTipoOrgaoAdministrativo, UserHelper.EscolaNomeTipoOrgaoAdministrativo & " (" & UserHelper.EscolaNomeDoAdministrativo & ")")
        DT.Rows.Add("Tesoureiro", "Tesoureiro (" & UserHelper.EscolaNomeDoTesoureiro & ")")

        Gui.FillCombo(CmbResponsavel, DT, "Value", "ID")
        ' Starting with no selection makes the user choose explicitly.
        CmbResponsavel.SelectedItem = Nothing

    End Sub

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        PreencheComboResponsavel()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        If CmbResponsavel.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Impressões", "Não indicou o responsável")
            Exit Sub
        End If

        Dim valor As String = CStr(CmbResponsavel.SelectedValue)
        ' Strips the ID and parentheses from the display text, e.g. "Tesoureiro (X)" becomes "
        ' (X)", then "X)", then "X".
        Dim teste As String = Replace(Replace(Replace(CmbResponsavel.GetItemText(CmbResponsavel.SelectedItem), valor, ""), " (", ""), ")", "")

        Me.Dispose()
        Me.Close()

        RaiseEvent PodeImprimir(valor, teste, txtDeclaracao.Text)

    End Sub

End Class
