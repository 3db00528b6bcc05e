Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms

Public Class JAutorizacoes
    Inherits FormBase

    ''' <summary>
    ''' Stays 0 until PopulateForm is called.
    ''' </summary>
    Private _FKPessoal As Integer = 0

    Private sP As New InovarServices.Pessoal.AutorizarAprovarValidarService
    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal FKPessoal As Integer)

        ' Inicio Gizmox
        Me.Cursor = Cursors.WaitCursor

        'define dirty warning para impedir form de disparar aviso, ao limpar os controlos
        ' Inicio Dirty Warning

        ' restart warning when form is called again because the warning is assigned the value of it's parent
        dirtyWarning.SetWarningsToEnableTo(False)


        ' Serve para retroceder o control template
        ' a original é o  control template do EstadoDoDeficienteTab
        dirtyWarning.SetOriginalWarningControlTemplate()

        _FKPessoal = FKPessoal

        ckbExportarSIGA.Checked = sP.Get_ExportaPessoalParaSIGA(_FKPessoal)

        'Label com informação tratada (mostra ou esconde data de verificação / sincronização com SAP)
        Dim EduboxService As New InovarServices.Edubox.EduboxService()
        lblInfoSiga.Text = EduboxService.GetInfo_ExportaSIGA_D_ND()

        ' Re-enabled only after the checkbox and label are filled, so values set by this method do
        ' not mark the form as changed.
        dirtyWarning.SetWarningsToEnableTo(True)

        ' Fim Gizmox
        Me.Cursor = Cursors.Default

        ' Fim do dirty warning
    End Sub

    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        ' Saves the checkbox state for the current staff member, with the user's IP address for
        ' the log.
        sP.Set_ExportaPessoalParaSiga(_FKPessoal, ckbExportarSIGA.Checked, UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Registers Gravar as the save control and the whole form as the container watched for
    ''' changes.
    ''' </summary>
    Private Sub JAutorizacoes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' gardar atua como guardar
        dirtyWarning.SetWarningControl(CmdGravar)
        ' contentor cujo estado altera se houver alterações
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub
End Class
