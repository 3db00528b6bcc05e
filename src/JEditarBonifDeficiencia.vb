' Edits the bonus amount of one disability bonus table entry. The caller sets Detalhe and then
' calls PopulateForm, which shows the entry's description and amount while dirty warnings are
' switched off. Saving parses the amount, stores the entry through the tables service, closes the
' form and raises GravouBonificacao.
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms
Imports InovarServices.MetaEstruturas
Imports InovarServices.Pessoal


Public Class JEditarBonifDeficiencia

    Public Event GravouBonificacao()

    Private ServicoTabelas As New TabelasGeraisService
    Private dirtyWarning As New WarningOnDirty()

    <System.ComponentModel.Browsable(False)> _
    Property Detalhe As DTOTabelaBonifDeficiencia

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        Me.dirtyWarning.SetWarningsToEnableTo(False)


        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        txtMontante.Validator = Utils.PositiveAndNegativeDecimal_V2

        FillTextBoxes()

        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub FillTextBoxes()
        ' With no Detalhe set, the text boxes keep whatever they already hold.
        If _Detalhe Is Nothing Then Exit Sub

        txtGrupoEtario.Text = _Detalhe.Descricao_Valor
        txtMontante.Text = _Detalhe.Valor_Bonificacao

    End Sub

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Me.Cursor = Cursors.WaitCursor

        Dim montante As Double = 0
        ' Empty or non-numeric text is saved as 0; for example "abc" fails IsNumeric, so montante
        ' stays 0.
        If IsNumeric(txtMontante.Text) Then
            montante = CDbl(txtMontante.Text)
        End If
        _Detalhe.Valor_Bonificacao = montante

        ServicoTabelas.GravaTabelaBonificacoesDeficiencia(_Detalhe, UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()
        ' The event is raised only after Close and Dispose, so its handlers run once the form is
        ' gone.
        RaiseEvent GravouBonificacao()
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub JEditarBonifDeficiencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.dirtyWarning.SetWarningControl(Me.CmdGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

End Class
