' Edits the deduction flags and alternative and accounting classifications of one salary rubric
' held in Detalhe. The caller assigns Detalhe and then calls PopulateForm, which copies the DTO
' into the controls. Saving copies the controls back into that same DTO, sends it to the rubric
' service, closes the form and raises GravouRubrica with the updated object.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal


Public Class JEditarRubricaDesconto
    Inherits FormWithAnoLectivo

    ''' <summary>
    ''' Raised only after a save, once the form is closed and disposed, and passes the same Detalhe
    ''' instance that was just modified.
    ''' </summary>
    Public Event GravouRubrica(Detalhe As DTORubricasDescontos)


    <System.ComponentModel.Browsable(False)>
    Public Property Detalhe As DTORubricasDescontos

#Region "Variáveis de Trabalho"

    Private ServicoRubrica As New RubricasVencimentosService
    Private dirtyWarning As New WarningOnDirty

#End Region

#Region "Propriedades"
#End Region
#Region "Métodos"
    ''' <summary>
    ''' Detalhe must be assigned before this call, because chkTxReducao is read from it here without
    ''' the Nothing check the Fill methods use.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        ' Dirty warnings stay off while the controls are filled, so these programmatic changes are
        ' not taken for user edits.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        FillTextBoxes()
        FillDescontos()
        chkTxReducao.Checked = Me.Detalhe.Aplica_TaxaReducaoSalarial
        ' Hidden checkboxes keep their loaded values and are still written back on save.
        GBAlternativa.Visible = UserHelper.EscolaMultiMoeda
        chkINSS.Visible = UserHelper.EscolaPortuguesaAngola
        chkIRT.Visible = UserHelper.EscolaPortuguesaAngola

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub FillTextBoxes()
        ' _Detalhe is the backing field of the auto-property Detalhe, so both names refer to the
        ' same object.
        If Not _Detalhe Is Nothing Then
            txtRubrica.Text = _Detalhe.Rubrica_Classificacao
            txtNome.Text = _Detalhe.Rubrica_Nome
            txtAbreviatura.Text = _Detalhe.Rubrica_Abreviatura

            txtRubricaAlternativa.Text = _Detalhe._ClassificacaoEconAlternativa
            txtNomeAlternativo.Text = _Detalhe._NomeRubricaAlternativa
            txtPOCD.Text = Me.Detalhe._ClassificacaoPOC
            txtRubricaOrgSociais.Text = _Detalhe._ClassificacaoOrgaosGestao
            txtPOCOrgaosSociais.Text = _Detalhe._ClassificacaoPOCOrgaosGestao
        End If
    End Sub


    ''' <summary>
    ''' Only the abbreviation is written back from the text fields shown by FillTextBoxes; the
    ''' classification and name stay as they were loaded.
    ''' </summary>
    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Me.Cursor = Cursors.WaitCursor
        _Detalhe.Rubrica_Abreviatura = txtAbreviatura.Text
        _Detalhe.Desconta_ADSE = ckbADSE.Checked
        _Detalhe.Desconta_CGA = ckbCGA.Checked
        _Detalhe.Desconta_IRS = ckbIRS.Checked
        _Detalhe.Desconta_SS = ckbSS.Checked
        _Detalhe.Aplica_TaxaReducaoSalarial = chkTxReducao.Checked

        _Detalhe._ClassificacaoEconAlternativa = txtRubricaAlternativa.Text
        _Detalhe._NomeRubricaAlternativa = txtNomeAlternativo.Text
        _Detalhe._ClassificacaoPOC = txtPOCD.Text
        _Detalhe._ClassificacaoOrgaosGestao = txtRubricaOrgSociais.Text
        _Detalhe._ClassificacaoPOCOrgaosGestao = txtPOCOrgaosSociais.Text
        _Detalhe._DescontaIRT = chkIRT.Checked
        _Detalhe._DescontaINSS = chkINSS.Checked

        ServicoRubrica.ActualizaDadosRubricasDescontaDesconto(_Detalhe, UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()

        ' Handlers receive the DTO, not the form, which is already disposed at this point.
        RaiseEvent GravouRubrica(_Detalhe)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub FillDescontos()

        If Not _Detalhe Is Nothing Then
            ckbIRS.Checked = _Detalhe.Desconta_IRS
            ckbCGA.Checked = _Detalhe.Desconta_CGA
            ckbSS.Checked = _Detalhe.Desconta_SS
            ckbADSE.Checked = _Detalhe.Desconta_ADSE
            chkIRT.Checked = _Detalhe._DescontaIRT
            chkINSS.Checked = _Detalhe._DescontaINSS
        End If

    End Sub

#End Region

    Private Sub JEditarRubricaDesconto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' CmdGravar is the control tied to the warning, and every control under the form is
        ' watched for changes.
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})

    End Sub
End Class
