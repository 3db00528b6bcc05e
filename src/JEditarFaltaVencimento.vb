' Edits which deductions apply to one absence type, with one group of checkboxes prefixed RC and
' one prefixed RSS, each having its own parentalidade rate combo. The caller sets Detalhe and then
' calls PopulateForm, which fills the controls from that object while dirty warnings are off.
' BtGravar_Click validates the rates, copies the control states back into the same Detalhe object
' and saves it through FaltasService. It then closes the form and raises GravouFalta. Load
' registers the save button and the form's controls with the dirty tracker.
Imports Gizmox.WebGUI.Forms
Imports i9.Gestao.Pessoal.Common.Utils
Imports InovarDAL

Public Class JEditarFaltaVencimento
    Inherits FormWithAnoLectivo

    ''' <summary>
    ''' Raised only after a successful save, once the form has already been closed and disposed.
    ''' </summary>
    Public Event GravouFalta()
    Dim ServicoFalta As New InovarServices.Pessoal.FaltasService
    Dim dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Edited in place: the save handler writes the control values back into this object before
    ''' passing it to the service.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property Detalhe As InovarServices.DALDTOs.DTOFaltasDescontaVencimento

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' Warnings stay off while the controls are filled, so these programmatic changes do not
        ' mark the form as dirty; they are turned back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        txtCodigoFalta.Validator = PositiveInteger()
        chkDiasUteis.Visible = UserHelper.TipoUtilizadorProgramaInovar_Base

        FillTextBoxes()
        ' The combos are filled before FillDescontos so that setting SelectedValue there can match
        ' an existing row.
        FillComboBoxes()
        FillDescontos()

        ' For absence codes 2 and 49 the Vencimento boxes are cleared and locked. For code 2 the
        ' CGA box is locked too, because in a single-line If both statements after the colon
        ' belong to Then.
        Select Case _Detalhe.FK_Falta
            Case 2, 49
                ckbRC_Vencimento.Enabled = False : ckbRC_Vencimento.Checked = False
                ckbRSS_Vencimento.Enabled = False : ckbRSS_Vencimento.Checked = False
                If _Detalhe.FK_Falta = 2 Then ckbRC_CGA.Enabled = False : ckbRC_CGA.Checked = False
        End Select

        If UserHelper.EscolaMultiMoeda Then
            ckbRSS_Parentalidade.Visible = True
            lblTaxaParentalidadeSS.Visible = True
            cmbRSS_TaxaParentalidade.Visible = True
        End If

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillTextBoxes()
        If _Detalhe IsNot Nothing Then
            ' Drops the first character of the code, e.g. "F12" becomes "12"; Mid returns the rest
            ' of the string when the length runs past its end.
            txtCodigoFalta.Text = Mid(_Detalhe.Cod_Falta, 2, Len(_Detalhe.Cod_Falta))
            txtTipoFalta.Text = _Detalhe.Nome_Falta
            chkDiasUteis.Checked = _Detalhe._FaltaDiasUteis
        End If
    End Sub

    Private Sub FillComboBoxes()
        Dim tb As New DataTable
        tb.Columns.Add("ID", GetType(Integer))
        tb.Columns.Add("Valor", GetType(String))

        tb.AcceptChanges()
        tb.Rows.Add(1, "100%")
        tb.Rows.Add(8, "90%")
        tb.Rows.Add(2, "83%")
        tb.Rows.Add(3, "80%")
        If UserHelper.EscolaMultiMoeda Then tb.Rows.Add(7, "70%")
        tb.Rows.Add(4, "65%")
        ' From civil year 2024 on, ID 5 is labelled 30% and IDs 55 and 555 are added; before 2024,
        ' ID 5 is labelled 25%. A stored ID 5 therefore shows a different label depending on the
        ' session year.
        If UserHelper.AnoCivilAtivoNaSessao >= 2024 Then
            tb.Rows.Add(55, "40%")
            tb.Rows.Add(5, "30%")
            tb.Rows.Add(555, "20%")
        Else : tb.Rows.Add(5, "25%")
        End If

        tb.Rows.Add(6, "0%")
        tb.AcceptChanges()

        ' Each combo gets its own copy of the table, and its selection is cleared so that no rate
        ' appears chosen until FillDescontos sets one.
        Gui.FillCombo(cmbRC_TaxaParentalidade, tb.Copy, "Valor", "ID")
        cmbRC_TaxaParentalidade.SelectedItem = Nothing

        Gui.FillCombo(cmbRSS_TaxaParentalidade, tb.Copy, "Valor", "ID")
        cmbRSS_TaxaParentalidade.SelectedItem = Nothing
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Me.Cursor = Cursors.WaitCursor
        ' A rate stays 0 when its parentalidade box is unchecked.
        Dim TaxaParentalidadeRC As Integer = 0
        Dim TaxaParentalidadeRSS As Integer = 0

        ' A checked parentalidade box with no rate selected aborts the save, focuses the combo and
        ' resets the cursor.
        If ckbRC_Parentalidade.Checked Then
            If cmbRC_TaxaParentalidade.SelectedItem Is Nothing Then
                MostraMessageBox("Validação de Dados", "Não indicou o Tipo de Taxa")
                cmbRC_TaxaParentalidade.Focus() : Me.Cursor = Cursors.Default : Exit Sub
            Else : TaxaParentalidadeRC = cmbRC_TaxaParentalidade.SelectedValue
            End If
        End If

        If ckbRSS_Parentalidade.Checked Then
            If cmbRSS_TaxaParentalidade.SelectedItem Is Nothing Then
                MostraMessageBox("Validação de Dados", "Não indicou o Tipo de Taxa")
                cmbRSS_TaxaParentalidade.Focus() : Me.Cursor = Cursors.Default : Exit Sub
            Else
                TaxaParentalidadeRSS = cmbRSS_TaxaParentalidade.SelectedValue
            End If
        End If

        _Detalhe.RC_SubRefeicao = ckbRC_SR.Checked
        _Detalhe.RC_Vencimento = ckbRC_Vencimento.Checked
        _Detalhe.RC_Doenca = ckbRC_Doenca.Checked
        _Detalhe.RC_Parentalidade = ckbRC_Parentalidade.Checked
        _Detalhe.RC_ParentalidadeTipoTaxa = TaxaParentalidadeRC
        _Detalhe.RC_Injustificada = ckbRC_Injustificada.Checked
        _Detalhe.RC_CGA = ckbRC_CGA.Checked

        _Detalhe.RSS_SubRefeicao = ckbRSS_SR.Checked
        _Detalhe.RSS_Vencimento = ckbRSS_Vencimento.Checked
        _Detalhe.RSS_Doenca = ckbRSS_Doenca.Checked
        _Detalhe.RSS_Parentalidade = ckbRSS_Parentalidade.Checked
        _Detalhe.RSS_ParentalidadeTipoTaxa = TaxaParentalidadeRSS
        _Detalhe.RSS_Injustificada = ckbRSS_Injustificada.Checked
        _Detalhe.RSS_SS = ckbRSS_SS.Checked

        Dim GravaFaltasDiasUteis As Boolean = False
        ' GravaFaltasDiasUteis tells the service whether to persist the dias úteis flag; it is set
        ' only for the user type that can see the checkbox.
        If UserHelper.TipoUtilizadorProgramaInovar_Base AndAlso chkDiasUteis.Visible Then
            _Detalhe._FaltaDiasUteis = chkDiasUteis.Checked
            GravaFaltasDiasUteis = True
        End If

        ServicoFalta.GravaFaltaDescontaVencimento(_Detalhe, UserHelper.LogUtilizadorIP, GravaFaltasDiasUteis)

        Me.Close()
        Me.Dispose()

        RaiseEvent GravouFalta()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillDescontos()
        If _Detalhe IsNot Nothing Then
            ckbRC_SR.Checked = _Detalhe.RC_SubRefeicao
            ckbRC_Vencimento.Checked = _Detalhe.RC_Vencimento
            ckbRC_Doenca.Checked = _Detalhe.RC_Doenca
            ckbRC_Parentalidade.Checked = _Detalhe.RC_Parentalidade
            cmbRC_TaxaParentalidade.SelectedValue = _Detalhe.RC_ParentalidadeTipoTaxa
            ckbRC_Injustificada.Checked = _Detalhe.RC_Injustificada
            ckbRC_CGA.Checked = _Detalhe.RC_CGA

            ckbRSS_SR.Checked = _Detalhe.RSS_SubRefeicao
            ckbRSS_Vencimento.Checked = _Detalhe.RSS_Vencimento
            ckbRSS_Doenca.Checked = _Detalhe.RSS_Doenca
            ckbRSS_Parentalidade.Checked = _Detalhe.RSS_Parentalidade
            cmbRSS_TaxaParentalidade.SelectedValue = _Detalhe.RSS_ParentalidadeTipoTaxa
            ckbRSS_Injustificada.Checked = _Detalhe.RSS_Injustificada
            ckbRSS_SS.Checked = _Detalhe.RSS_SS
        End If
    End Sub

    ''' <summary>
    ''' The rate combo is usable only while its checkbox is ticked. FillDescontos setting Checked
    ''' also fires this handler, so the loaded state drives the initial enabling.
    ''' </summary>
    Private Sub ckbRC_Parentalidade_CheckedChanged(sender As Object, e As EventArgs) Handles ckbRC_Parentalidade.CheckedChanged
        cmbRC_TaxaParentalidade.Enabled = ckbRC_Parentalidade.Checked
    End Sub

    Private Sub ckbRSS_Parentalidade_CheckedChanged(sender As Object, e As EventArgs) Handles ckbRSS_Parentalidade.CheckedChanged
        cmbRSS_TaxaParentalidade.Enabled = ckbRSS_Parentalidade.Checked
    End Sub

    Private Sub JEditarFaltaVencimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

End Class
