' Handles the field-level behaviour of the school data control. It validates the school code with
' a lookup chosen by region, switches the region from the regional education directorate combo,
' and opens dialogs for postal code, dates and school lists whose choices come back through event
' handlers. The region flags on UserHelper are shared state: DefineRegiaoEscola writes them and
' ValidaEscola reads them. DefineAcesso limits editing controls from the user's access profile,
' and Load ties the unsaved-changes warning to the save button.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Partial Public Class DadosEscola
    Inherits Pessoal.UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess


    ''' <summary>
    ''' Returns True on both paths, so the result does not signal an invalid code; the real outputs
    ''' are idEscolaMISI, EscolaPrivada, tipoEnsino and the second code textbox.
    ''' </summary>
    Private Function ValidaEscola() As Boolean
        Dim valid As Boolean

        ' Reset first so a skipped lookup leaves tipoEnsino at 0 rather than the previous school's
        ' value.
        tipoEnsino = 0

        ' A non-numeric code or the Madeira region skips the lookup entirely, leaving idEscolaMISI
        ' at 0 and showing no message.
        If Not IsNumeric(txt1ParteCodigoMISI.Text) OrElse UserHelper.EscolaEscolaMadeira Then
            idEscolaMISI = 0
            valid = True
        Else

            ' The list is read by position: 0 is the id, 1 the second part of the code, 2 a type
            ' code. For example ("123", "4567", "3") gives idEscolaMISI 123, second part "4567",
            ' EscolaPrivada True and tipoEnsino 3.
            Dim dadosEscola As New List(Of String)

            ' Only one region flag is set at a time (see DefineRegiaoEscola), so at most one lookup runs.
            Select Case True
                Case UserHelper.EscolaEscolaContinente
                    dadosEscola = sEscola.DaDadosEscolaPeloCodigo(txt1ParteCodigoMISI.Text)

                Case UserHelper.EscolaEscolaAcores
                    dadosEscola = sEscola.DaDadosEscolaAcoresPeloCodigo(CInt(txt1ParteCodigoMISI.Text))

            End Select

            idEscolaMISI = CInt(dadosEscola(0))
            EscolaPrivada = dadosEscola(2) = "3"

            ' An id of 0 only shows a message; the fields are still filled and True is still
            ' returned.
            If idEscolaMISI = 0 Then

                Utils.MostraMessageBox("Validação de Campos", "Código de Escola Inválido.")
            End If

            txt2ParteCodigoMISI.Text = dadosEscola(1)

            tipoEnsino = CInt(dadosEscola(2))

            valid = True

        End If

        Return valid

    End Function

    Private Sub cmbDireccaoRegionalEducacao_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDireccaoRegionalEducacao.SelectedValueChanged
        ' Skipped when nothing is selected or while inicio is True.
        If cmbDireccaoRegionalEducacao.SelectedItem Is Nothing Or inicio = True Then Exit Sub
        ' Value 6 selects Açores with the default label, 7 selects Madeira, and any other value
        ' selects the continent; only Madeira leaves the second code field editable.
        Select Case CInt(cmbDireccaoRegionalEducacao.SelectedValue)
            Case 6
                Call DefineRegiaoEscola(continente:=False, acores:=True, madeira:=False, readOnlyValue:=True)

            Case 7
                Call DefineRegiaoEscola(False, False, True, text:="Código da Escola :", readOnlyValue:=False)

            Case Else
                Call DefineRegiaoEscola(True, False, False, text:="Código do Agrupamento/Escola (MISI) :", readOnlyValue:=True)

        End Select
    End Sub

    ''' <summary>
    ''' Writes all three region flags together, so callers here leave exactly one of them set.
    ''' </summary>
    Private Sub DefineRegiaoEscola(continente As Boolean, acores As Boolean, madeira As Boolean, readOnlyValue As Boolean, Optional text As String = "Código da Escola :")
        UserHelper.EscolaEscolaContinente = continente
        UserHelper.EscolaEscolaAcores = acores
        UserHelper.EscolaEscolaMadeira = madeira
        Me.lblCodigoEscola.Text = text
        Me.txt2ParteCodigoMISI.ReadOnly = readOnlyValue
    End Sub


    Private Sub txt1ParteCodigoMISI_EnterKeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1ParteCodigoMISI.EnterKeyDown

        ' Cleared before validation so a skipped lookup does not keep the previous school's second
        ' part.
        Me.txt2ParteCodigoMISI.Text = ""

        ValidaEscola()

    End Sub

    Private Sub cmbFreguesiaEscola_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFreguesiaEscola.SelectedValueChanged

        If Not cmbFreguesiaEscola.SelectedValue Is Nothing Then

            ' The parish name fills the print locality only while the loaded school record has
            ' none, and each later parish change overwrites the textbox again.
            If Trim(escolaDados.LocalidadeImpressao) = "" Then
                Me.txtLocalidadeImpressoes.Text = cmbFreguesiaEscola.GetItemText(cmbFreguesiaEscola.SelectedItem)
            End If
        End If
    End Sub

    Private Sub btProcurarLocalidade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btProcurarLocalidade.Click

        Dim formLocalidade = New JLocalidades With {.ValorCP4 = txt1ParteCodigoPostalEscola.Text, .ValorCP3 = txt2ParteCodigoPostalEscola.Text, .ValorLocalidade = txtCodigoPostalLocalidade.Text}

        formLocalidade.PopulateForm()

        ' The handler is attached before the modal dialog opens, so InsereCodigoPostal receives
        ' the chosen code; the ID argument is not used.
        AddHandler formLocalidade.EscolheuCodigoPostal, AddressOf InsereCodigoPostal

        formLocalidade.ShowDialog()

    End Sub

    Private Sub InsereCodigoPostal(ByVal ID As Integer, ByVal CP4 As Integer, ByVal CP3 As String, ByVal Localidade As String)

        txt1ParteCodigoPostalEscola.Text = CStr(CP4)
        txt2ParteCodigoPostalEscola.Text = CP3
        txtCodigoPostalLocalidade.Text = Localidade

    End Sub


    Private Sub mkbDataPortaria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mkbDataPortaria.Click

        ' The chosen date comes back through NovaDataPortaria; the current text is passed in as
        ' the dialog's starting value.
        Dim formData = New frmInsereData With {.ValorData = mkbDataPortaria.Text, .TextoMensagem = "Data Portaria"}

        AddHandler formData.EscolheuData, AddressOf NovaDataPortaria
        formData.PopulateForm()

        formData.ShowDialog()

    End Sub

    Private Sub mkbDataInicioActividade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mkbDataInicioActividade.Click

        Dim formData = New frmInsereData With {.ValorData = mkbDataInicioActividade.Text, .TextoMensagem = "Data Início da Actividade"}
        AddHandler formData.EscolheuData, AddressOf NovaDataActividade
        formData.PopulateForm()

        formData.ShowDialog()

    End Sub

    Private Sub NovaDataPortaria(ByVal data As String)

        Me.mkbDataPortaria.Text = data

    End Sub

    Private Sub NovaDataActividade(ByVal data As String)

        Me.mkbDataInicioActividade.Text = data
    End Sub

    Private Sub btEscolas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btEscolas.Click

        Dim form = New JAgrupamentosEscolasMISI()
        form.PopulateForm()
        form.ShowDialog()

    End Sub


    Private Sub txtNIBEscola_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNIBEscola.EnterKeyDown

        ' Needs at least 21 characters. Dots and dashes are removed before the IBAN is derived,
        ' while the SWIFT lookup receives the raw text; existing IBAN and SWIFT values are never
        ' overwritten.
        If Trim(txtNIBEscola.Text) <> "" AndAlso Len(txtNIBEscola.Text) >= 21 Then

            Dim sBancos = New InovarServices.Pessoal.BancosService

            If Trim(txtIban.Text) = "" Then

                txtIban.Text = sBancos.GetIBAN(Replace(Replace(Replace(txtNIBEscola.Text, ".", ""), ".", ""), "-", ""))

            End If

            If Trim(txtSwift.Text) = "" Then

                txtSwift.Text = sBancos.GetSwift(txtNIBEscola.Text)
            End If

        End If
    End Sub

    Private Sub DefineAcesso()

        If Not UserHelper.TipoUtilizadorProgramaInovar Then

            ' The profile entry is matched on Grupo and NomeDescritivo. Program-level users and
            ' profiles with AcessoTotal keep every control, and otherwise create or edit
            ' permission is enough to keep them.
            Dim directorioAcessos = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            If Not directorioAcessos.AcessoTotal Then

                btnGuardar.Visible = directorioAcessos.PCriar OrElse directorioAcessos.PEditar
                btEscolasClassifOrg.Enabled = directorioAcessos.PCriar OrElse directorioAcessos.PEditar
                btProcurarLocalidade.Visible = directorioAcessos.PCriar OrElse directorioAcessos.PEditar

            End If
        End If
    End Sub

    Private Sub DadosEscola_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.btnGuardar)
        ' The whole control is registered, so edits to any child control mark the form dirty and
        ' drive the warning on btnGuardar.
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

    Private Sub btEscolasClassifOrg_Click(sender As Object, e As EventArgs) Handles btEscolasClassifOrg.Click
        Dim formEscolas As New JEscolasClassifOrganica
        formEscolas.PopulateForm()
        formEscolas.ShowDialog()
    End Sub


End Class
