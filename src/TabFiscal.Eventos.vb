' Event handlers for a tab user control that show, hide, enable or prefill its fields in response
' to checkboxes, combo boxes and Enter presses. Several handlers do nothing while the inherited
' Inicio flag is set, so changes made then don't apply defaults or recalculate. DefineAcesso takes
' the profile entry matching Grupo and NomeDescritivo and uses it to hide buttons, disable the
' control or detach the grid double-click handlers. Bank fields chain: a NIB fills the IBAN and
' SWIFT, and an IBAN fills the SWIFT, each only when the target box is empty.
Imports Gizmox.WebGUI.Forms
Imports InovarDal.Pessoal
Imports InovarServices.DALDTOs
Imports i9.Telemetry2
Imports InovarServices

Partial Public Class TabFiscal
    Inherits UserControlWithAnoLectivo

#Region "Membros"


#End Region

#Region "Eventos"
    Private Sub chkSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSS.CheckedChanged
        If Not Inicio Then
            If chkSS.Checked Then
                Me.txtSS.Enabled = True
                ' Order matters here: the multi-currency check below runs after this one, so with
                ' both conditions true the text ends as "4", not "4,9".
                If chkCGA.Checked Then
                    Me.txtSS.Text = "4,9"
                    Me.txtNumeroSS.Visible = True
                Else
                    Me.txtNumeroSS.Visible = False
                End If

                If UserHelper.EscolaMultiMoeda Then
                    Me.txtSS.Text = "4"
                End If
            Else
                ' Unchecking resets the rate to "0" and locks the box, so no leftover value stays
                ' editable.
                Me.txtSS.Text = "0"
                Me.txtSS.Enabled = False
                Me.txtNumeroSS.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The income-type combo is shown only while the exemption box is checked, and is hidden again
    ''' when it is unchecked.
    ''' </summary>
    Private Sub chkIsentoIRS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsentoIRS.CheckedChanged
        Me.cmbTipoRendimentoIRS.Visible = chkIsentoIRS.Checked
    End Sub

#End Region

#Region "Sub-Rotinas Partilhadas"
    Private Sub DefineAcesso()
        ' Restrictions apply only to users who are neither TipoUtilizadorProgramaInovar nor
        ' PortalMunicipio; for those two, every control keeps its designer state.
        If UserHelper.TipoUtilizadorProgramaInovar = False AndAlso UserHelper.PortalMunicipio = False Then
            Dim objAcesso As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            If objAcesso.AcessoTotal = False Then
                Me.CmdAdicionarDescendente.Visible = objAcesso.PCriar
                Me.CmdAdicionarDesconto.Visible = objAcesso.PCriar
                Me.CmdRemoverDescendente.Visible = objAcesso.PApagar
                Me.CmdRemoverDesconto.Visible = objAcesso.PApagar
                ' Read-only disables the whole user control, including any buttons left visible
                ' above.
                If objAcesso.SoLeitura = True Then
                    Me.Enabled = False
                End If
                ' With no create, delete or edit right, double-clicking a grid row no longer does
                ' anything, because its handler is detached.
                If objAcesso.PCriar = False AndAlso objAcesso.PApagar = False AndAlso objAcesso.PEditar = False Then
                    RemoveHandler Me.DGDescontos.CellDoubleClick, AddressOf DGDescontos_CellDoubleClick
                    RemoveHandler Me.DGDescendentes.CellDoubleClick, AddressOf DGDescendentes_CellDoubleClick
                End If
            End If
        End If
    End Sub

    Private Sub TxtNIB_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtNIB.EnterKeyDown
        If Trim(Me.TxtNIB.Text) <> "" Then
            ' A NIB shorter than 21 characters is ignored, so pressing Enter on partial input
            ' makes no service call.
            If Len(Me.TxtNIB.Text) >= 21 Then
                Dim objService As New InovarServices.Pessoal.BancosService
                ' IBAN and SWIFT are filled only when empty, so values the user typed are never
                ' overwritten; the IBAN lookup gets the NIB with dots removed, and the SWIFT
                ' lookup gets the raw text.
                If Trim(Me.txtIban.Text) = "" Then
                    Me.txtIban.Text = objService.GetIBAN(Replace(Replace(Me.TxtNIB.Text, ".", ""), ".", ""))
                End If
                If Trim(Me.txtSwift.Text) = "" Then
                    Me.txtSwift.Text = objService.GetSwift(Me.TxtNIB.Text)
                End If
            End If
        End If
    End Sub

#Region "Sub-Rotinas de Abono de Familia"
    Private Sub ckbGravidez_CheckedChanged(sender As Object, e As EventArgs) Handles ckbGravidez.CheckedChanged
        If Not Inicio Then
            Me.CalculaEscalaoAbono()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Both checkboxes trigger this handler, but visibility follows only chkRecebeMT.
    ''' </summary>
    Private Sub chkRecebeMT_CheckedChanged(sender As Object, e As EventArgs) Handles chkRecebeMT.CheckedChanged, chkSFNDuodecimos.CheckedChanged
        Me.txtValorSubRefMT.Visible = Me.chkRecebeMT.Checked
    End Sub

    Private Sub LLLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LLLog.Click
        Dim objLogIdentificacao As New JLogIdentificacao
        objLogIdentificacao.PopulateForm(_IdFuncionario, _Processo, _Nome)
        objLogIdentificacao.ShowDialog()
    End Sub

    Private Sub chkIRSJovem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIRSJovem.CheckedChanged
        Me.cmbReducaoIRSJovem.Visible = Me.chkIRSJovem.Checked
    End Sub

    Private Sub txtIban_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtIban.EnterKeyDown
        If Trim(Me.txtIban.Text) <> "" Then
            Dim objService As New InovarServices.Pessoal.BancosService
            If Trim(Me.txtSwift.Text) = "" Then
                Me.txtSwift.Text = objService.GetSwift(Me.txtIban.Text)
            End If
        End If
    End Sub

    Private Sub cmbTipoVencimento_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoVencimento.SelectedValueChanged
        'Verifica se precisa de apresentar a área para inserção de TExto
        Me.lblVencPT.Visible = False
        Me.txtVencBasePT.Visible = False

        ' Tag keeps the last value processed, so picking the same value again skips
        ' MostraEscondeVencBasePT.
        If Not Inicio AndAlso Me.cmbTipoVencimento.SelectedItem IsNot Nothing AndAlso CStr(Me.cmbTipoVencimento.Tag) <> CStr(Me.cmbTipoVencimento.SelectedValue) Then
            Me.cmbTipoVencimento.Tag = CStr(Me.cmbTipoVencimento.SelectedValue)
            Me.MostraEscondeVencBasePT()
        End If
    End Sub

    Private Sub MostraEscondeVencBasePT()
        Dim Valor = CStr(Me.cmbTipoVencimento.SelectedValue)
        Select Case Valor
            Case "MultimoedaPT", "SoHorasExtrasPT", "SoPT"
                Me.lblVencPT.Visible = True
                Me.txtVencBasePT.Visible = True
            Case Else
                Me.lblVencPT.Visible = False
                Me.txtVencBasePT.Visible = False
        End Select

    End Sub

    Private Sub CmbDeclaranteDeficiente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDeclaranteDeficiente.SelectedIndexChanged
        Dim valorCombo As Integer = 0

        ' Visibility changes only for an integer value: SelectedValue "1" shows the incapacity
        ' fields, while "2" hides them. A non-integer value or no selection leaves them unchanged.
        If Me.CmbDeclaranteDeficiente.SelectedItem IsNot Nothing AndAlso Integer.TryParse((Me.CmbDeclaranteDeficiente.SelectedValue).ToString, valorCombo) Then
            Dim MostraGrauIncapacidade As Boolean = valorCombo = 1
            Me.lblGrauIncapacidade.Visible = MostraGrauIncapacidade
            Me.txtGrauIncapacidade.Visible = MostraGrauIncapacidade
        End If

    End Sub

#End Region
End Class
