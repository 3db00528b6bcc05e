' Form that creates the automatic pay-slip guides for one year and month. The caller sets AnoGuia,
' MesGuia, nomeMes and LFonteFinanc, then calls PopulateForm, which fills the title, a default
' date and the last guide number. Saving validates the date and number, checks that the first
' number is unused, and asks for confirmation when the date's month differs from the sheets'
' month. GravaDados then creates the guides, closes the form and raises GravouDados.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Public Class JGuiasAutomaticas
    Inherits InovarMais.Core.Web.FormBase

    ReadOnly ServicoFolha As New InovarServices.Pessoal.UtilVencimentosFolhas
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Set in BtGravar_Click before GravaDados reads it; it holds the first number of the new
    ''' guides.
    ''' </summary>
    Dim NumeroGuia As Integer = 0

    ''' <summary>
    ''' Raised after the guides are created, with the year, the month as given (possibly above 12)
    ''' and the FF_111 value for the year.
    ''' </summary>
    Public Event GravouDados(Ano As Integer, Mes As Integer, FF As Integer)

    <Browsable(False)>
    Public Property AnoGuia As Int32
    <Browsable(False)>
    Public Property MesGuia As Integer
    <Browsable(False)>
    Public Property nomeMes As String
    <Browsable(False)>
    Public Property LFonteFinanc As List(Of Integer)

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor 'inicio do loader de espera
        ' The fields below are filled with warnings off; they are switched back on at the end of
        ' this method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        'validators
        txtNumeroGuia.Validator = Utils.PositiveInteger

        Dim MesGuiaStr As String = ""
        ' Months above 12 are first mapped to a normal month, so the date is always built from a
        ' month of 1 to 12. For example, month 7 gives "07".
        If MesGuia > 12 Then
            Dim Mes = InovarServices.Pessoal.UtilVencimentosService.GetMesNormalDoMesAdicional(MesGuia)
            MesGuiaStr = If(Mes < 10, "0", "") & Mes
        Else
            MesGuiaStr = If(MesGuia < 10, "0", "") & MesGuia
        End If


        Me.Text = "Guias - " + nomeMes + " de " & AnoGuia
        ' The default date is day 23 of the guide month, for example "23-07-" followed by the
        ' year.
        msktxtDataGuia.Text = "23-" + MesGuiaStr + "-" & AnoGuia

        ' The field holds the last number used (DaUltimoNumeroGuia gives the next one); the slips are numbered from the one after it.
        txtNumeroGuia.Text = ServicoFolha.DaUltimoNumeroGuia(UserHelper.IDDaEscola, AnoGuia, InovarServices.GLOBAL_.FFService.GetFF_111(AnoGuia, "")) - 1

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default 'termino do loader
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click

        'Converter numero de Guia
        If IsDate(msktxtDataGuia.Text) Then
            ' Only a year earlier than AnoGuia is rejected, so a date in a later year passes.
            If DateAndTime.Year(Utils.CDateMinha(msktxtDataGuia.Text)) < AnoGuia Then
                Utils.MostraMessageBox("Validação de Dados", "Data inválida (Ano)")
                Exit Sub
            End If
        Else
            Utils.MostraMessageBox("Validação de Dados", "Data Inválida")
            Exit Sub
        End If
        'valida o numero de guia
        If Trim(txtNumeroGuia.Text) = "" Then
            Utils.MostraMessageBox("Validação de Dados", "O ultimo número de Guia é inválido")
            Exit Sub
        Else
            ' The field shows the last number used, so the first new guide takes the next one. For
            ' example, 41 becomes 42.
            NumeroGuia = CInt(txtNumeroGuia.Text) + 1
        End If

        ' Only the first number is checked against existing guides.
        If ServicoFolha.VerificaNumeroGuiaJaExiste(0, UserHelper.IDDaEscola, AnoGuia, InovarServices.GLOBAL_.FFService.GetFF_111(AnoGuia, ""), NumeroGuia) Then
            Utils.MostraMessageBox("Validação de Dados", "Já existe uma Guia com o número" & NumeroGuia)
            Exit Sub
        End If

        'Verifica se a mensagem deve ser exibida
        Dim maxMes = MesGuia
        If MesGuia > 12 Then
            maxMes = InovarServices.Pessoal.UtilVencimentosService.GetMesNormalDoMesAdicional(MesGuia)
        End If

        ' When the months differ, GravaDados runs only if Yes is clicked. Otherwise nothing is
        ' saved.
        If DateAndTime.Month(Utils.CDateMinha(msktxtDataGuia.Text)) <> maxMes Then
            Dim msg As New MyYesOrNoMessageBox
            msg.TituloMensagem = "Criar Guias"
            msg.ConteudoMensagem = "O mês da data da Guia é diferente do mês das Folhas." + vbCrLf + vbCrLf + " - Pretende continuar?"
            AddHandler msg.BotaoSimClicked, AddressOf GravaDados
            msg.ShowDialog()
        Else
            GravaDados()
        End If


    End Sub


    Private Sub GravaDados()
        Me.Cursor = Cursors.WaitCursor 'inicio do loader de espera
        ' The original MesGuia is passed here, not the normalized month.
        ServicoFolha.CriaGuiasDescontoVencimentosAutomaticas(UserHelper.IDDaEscola, AnoGuia, MesGuia, LFonteFinanc, Utils.CDateMinha(msktxtDataGuia.Text), NumeroGuia, UserHelper.LogUtilizadorIP)
        Me.Cursor = Cursors.Default 'termino do loader
        ' The form is closed and disposed before the event is raised, so handlers run after it is
        ' gone.
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDados(AnoGuia, MesGuia, InovarServices.GLOBAL_.FFService.GetFF_111(AnoGuia, ""))
    End Sub

    Private Sub JGuiasAutomaticas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' BtGravar is the warning control, and the whole form is watched for changes.
        dirtyWarning.SetWarningControl(Me.BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub


End Class
