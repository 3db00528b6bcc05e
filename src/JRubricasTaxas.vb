''' <summary>
''' Rubricas Taxas de Redução
''' </summary>
Public Class JRubricasTaxas
    Inherits FormWithAnoLectivo

#Region "Declarations"

    ''' <summary>
    ''' Raised only after a confirmed update.
    ''' </summary>
    Public Event AlterouDados()
    Private ServicoRubrica As New InovarServices.Pessoal.RubricasVencimentosService

    Private dirtyWarning As New WarningOnDirty


#End Region


#Region "Event Handlers"

    ''' <summary>
    ''' Actualiza taxas de redução
    ''' </summary>
    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        ' tem de existir escolha
        If ckbReporTaxa.Checked = False And ckbTiraTaxa.Checked = False Then
            Exit Sub
        End If

        ' será que vai retirar all taxas ?
        If ckbTiraTaxa.Checked = True Then
            ' If both boxes were checked, removal would win, but the CheckedChanged handlers keep
            ' at most one checked.
            ConfirmaRetiraTaxa()
        Else
            ConfirmaRepoemTaxa()
        End If

    End Sub

    ''' <summary>
    ''' Checking one box clears the other, but unchecking leaves both clear, which BtGravar_Click
    ''' ignores.
    ''' </summary>
    Private Sub ckbReporTaxa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbReporTaxa.CheckedChanged
        ' Visibilidades
        If ckbReporTaxa.Checked = True Then ckbTiraTaxa.Checked = False
    End Sub

    Private Sub ckbTiraTaxa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbTiraTaxa.CheckedChanged
        ' Visibilidades
        If ckbTiraTaxa.Checked = True Then ckbReporTaxa.Checked = False
    End Sub

    Private Sub JRubricasTaxas_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        dirtyWarning.SetWarningsToEnableTo(True)
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub

#End Region


#Region "Methods"

    ''' <summary>
    ''' Pede confirmação para repor as Taxas de Redução por defeito
    ''' </summary>
    Private Sub ConfirmaRepoemTaxa()
        Dim YMsg As New MyYesOrNoMessageBox
        YMsg.TituloMensagem = "Taxa de Redução"
        YMsg.ConteudoMensagem = "Repor configuração inicial de Taxa de Redução dos Abonos"
        ' The update runs only when Yes is clicked; No leaves every rate unchanged.
        AddHandler YMsg.BotaoSimClicked, AddressOf ColocaTaxaSim
        YMsg.ShowDialog()

    End Sub

    ''' <summary>
    ''' Pede confirmação para retirar todas as Taxas de Redução
    ''' </summary>
    Private Sub ConfirmaRetiraTaxa()
        Dim YMsg As New MyYesOrNoMessageBox
        YMsg.TituloMensagem = "Taxa de Redução"
        YMsg.ConteudoMensagem = "Retirar Taxa de Redução de todos os Abonos"
        AddHandler YMsg.BotaoSimClicked, AddressOf ColocaTaxaNao
        YMsg.ShowDialog()

    End Sub

    ''' <summary>
    ''' poe todas as rubricas com as taxas de redução por defeito
    ''' </summary>
    Private Sub ColocaTaxaSim()

        ' True restores each item's default reduction rate for the program's civil year.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' repõe taxas de reduçao
        ServicoRubrica.UpdateTaxaReducaoRubricas(UserHelper.AnoCivilPrograma, True, UserHelper.LogUtilizadorIP)

        ' The form is closed and disposed before AlterouDados is raised, so handlers of that event
        ' must not use this form's controls.
        Me.Close()
        Me.Dispose()

        ' the mother of all events
        RaiseEvent AlterouDados()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' poe todas as rubricas com taxas de redução zerada
    ''' </summary>
    Private Sub ColocaTaxaNao()

        ' False removes the reduction rate from every item for the same year.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' retira taxas de reduçao
        ServicoRubrica.UpdateTaxaReducaoRubricas(UserHelper.AnoCivilPrograma, False, UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()

        ' the mother of all events
        RaiseEvent AlterouDados()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub


#End Region


End Class
