Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Public Class JAgrupamentosEscolasMISI
    Inherits InovarMais.Core.Web.FormBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Supplies the district, concelho and freguesia lists that the three combo-filling methods
    ''' turn into two-column ID/Descricao tables.
    ''' </summary>
    Private sCombo As New InovarServices.GLOBAL_.ComboBoxService
    ''' <summary>
    ''' Tracks edits to the form; the Load handler registers btnSave as its warning control, and
    ''' PopulateForm switches its warnings off while it fills controls.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' True while PopulateForm runs, and also before it is first called; both combo change handlers
    ''' exit while it is set, so filling the district combo does not cascade into loading concelhos.
    ''' </summary>
    Private Inicio As Boolean = True

#Region "Construtores"
    ''' <summary>
    ''' Grupo and NomeDescritivo are the menu-parent and submenu names that DefineAcesso matches
    ''' against the user's access profile list.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Escola"
        End Get
    End Property

    ''' <summary>
    ''' Warnings are disabled and the original template is taken before the district list and access
    ''' rules are applied, and only re-enabled afterwards, so this programmatic filling happens
    ''' while the dirty warnings are off.
    ''' </summary>
    Public Sub PopulateForm()
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        FillDistrito()

        DefineAcesso()
        dirtyWarning.SetWarningsToEnableTo(True)
        Inicio = False

    End Sub

    Private Sub JAgrupamentosEscolasMISI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.btnSave)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub


#End Region

#Region "METODOS PRIVADOS"

    ''' <summary>
    ''' Builds an ID/Descricao table and binds it with nothing selected. The -100 Tag is the "no
    ''' district loaded yet" marker that CmbDistrito_SelectedValueChanged compares the new value
    ''' against.
    ''' </summary>
    Private Sub FillDistrito()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Descricao", GetType(System.String))
        dt.AcceptChanges()

        For Each lst In sCombo.DaListaDistritos
            dt.Rows.Add(lst.PK_Distrito, lst.Distrito)
        Next

        dt.AcceptChanges()

        Me.cmbDistrito.Tag = -100
        Me.cmbDistrito.DisplayMember = "Descricao"
        Me.cmbDistrito.ValueMember = "ID"

        Me.cmbDistrito.DataSource = dt.DefaultView
        Me.cmbDistrito.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as FillDistrito, limited to the given district. Rebinding leaves nothing
    ''' selected, and the freguesia combo is not touched here, so it keeps the previous concelho's
    ''' list until a concelho is picked.
    ''' </summary>
    Private Sub CarregaComboConcelhos(ByVal IDDistrito As Int32)

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Descricao", GetType(System.String))
        dt.AcceptChanges()

        For Each lst In sCombo.DaListaConcelhos(IDDistrito)
            dt.Rows.Add(lst.PK_Concelho, lst.Concelho)
        Next

        dt.AcceptChanges()

        Me.cmbConcelho.Tag = -100
        Me.cmbConcelho.DisplayMember = "Descricao"
        Me.cmbConcelho.ValueMember = "ID"

        Me.cmbConcelho.DataSource = dt.DefaultView
        Me.cmbConcelho.SelectedItem = Nothing
    End Sub
    Private Sub CarregaComboFreguesias(ByVal IDConcelho As Int32)
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Descricao", GetType(System.String))
        dt.AcceptChanges()

        For Each lst In sCombo.DaListaFreguesias(IDConcelho)
            dt.Rows.Add(lst.PK_Freguesia, lst.Freguesia)
        Next

        dt.AcceptChanges()

        Me.cmbFreguesia.Tag = -100
        Me.cmbFreguesia.DisplayMember = "Descricao"
        Me.cmbFreguesia.ValueMember = "ID"

        Me.cmbFreguesia.DataSource = dt.DefaultView
        Me.cmbFreguesia.SelectedItem = Nothing
    End Sub


#End Region

#Region "EVENTOS FORM"
    ''' <summary>
    ''' A code is looked up only when its trimmed length is 6. A 5-character code such as "12345"
    ''' clears the name, while a 6-character non-numeric code leaves the name unchanged.
    ''' </summary>
    Private Sub txtCodAgrp_(sender As Object, e As EventArgs) Handles txtCodAgrp.EnterKeyDown
        If Trim(txtCodAgrp.Text).Length <> 6 Then
            Me.txtNomeAgrp.Text = ""
            Exit Sub
        End If

        If IsNumeric(txtCodAgrp.Text) Then
            Dim sResult As String = New EscolaService().DaNomeEscolaAgrupamentoMISI_Pessoal(txtCodAgrp.Text)
            Me.txtNomeAgrp.Text = sResult
        End If
    End Sub

    ''' <summary>
    ''' The school fields are cleared first, so a short or non-numeric code leaves the school part
    ''' blank.
    ''' </summary>
    Private Sub txtCodEscola_(sender As Object, e As EventArgs) Handles txtCodEscola.EnterKeyDown
        Me.txtNomeEscola.Text = ""
        Me.chkSedeEscola.Checked = False
        Me.txtAgrupID.Text = ""
        ' The district handler exits when nothing is selected, so the concelho and freguesia lists
        ' stay loaded.
        Me.cmbDistrito.SelectedItem = Nothing

        If Trim(txtCodEscola.Text).Length <> 6 Then
            Exit Sub
        End If

        If IsNumeric(txtCodEscola.Text) Then
            Dim svcEscola As New InovarServices.GLOBAL_.EscolaService
            Dim svcUtil As New InovarServices.GLOBAL_.UtilService
            Dim oEscola As DTOEscola = svcEscola.DaEscolaMISI_Pessoal(txtCodEscola.Text)
            txtAgrupID.Text = oEscola.Agrup_ID
            Me.txtNomeEscola.Text = oEscola.Nome
            ' A Sede value of "s" or "S" counts as the headquarters school; any other value does
            ' not.
            Me.chkSedeEscola.Checked = (oEscola.Sede.ToUpper = "S")

            Dim util As New UtilService
            ' The stored freguesia may be a 6-character code or a shorter numeric ID. A short
            ' numeric value is treated as an ID and turned into its code. If no code comes back,
            ' the value is assumed to have lost a leading zero: "10203" becomes "010203", and its
            ' ID is fetched from that code. A short non-numeric value leaves fregInt at 0.
            Dim fregStr As String = svcUtil.TryGetValue(Of String)(oEscola.Freguesia, "")
            Dim fregInt As Integer = 0
            If Len(fregStr) < 6 Then
                If IsNumeric(fregStr) Then
                    fregInt = CInt(fregStr)
                    fregStr = util.DaCodFreguesia_Pessoal(fregInt)
                    If fregStr = "" Then
                        fregStr = "0" + svcUtil.TryGetValue(Of String)(oEscola.Freguesia, "")
                        fregInt = util.DaIDFreguesia_Pessoal(fregStr)
                    End If

                End If
            Else
                fregInt = util.DaIDFreguesia_Pessoal(fregStr)
            End If

            ' The code's first 4 characters are the concelho code and its first 2 the district
            ' code, e.g. "010203" gives "0102" and "01".
            Dim concelho As String = Mid(fregStr, 1, 4)
            Dim distrito As String = Mid(fregStr, 1, 2)
            ' Setting the district fires its change handler, because Inicio is now False, and that
            ' loads the concelhos before the concelho value is set. The concelho in turn loads the
            ' freguesias before fregInt is selected, so these three lines must stay in this order.
            Me.cmbDistrito.SelectedValue = util.DaIDDistrito_Pessoal(distrito)
            Me.cmbConcelho.SelectedValue = util.DaIDConcelho_Pessoal(concelho)
            Me.cmbFreguesia.SelectedValue = fregInt


        End If
    End Sub

    ''' <summary>
    ''' Both parts can be saved in one click: the agrupamento when its code is non-blank, and the
    ''' school when its code is non-blank. The selected freguesia ID is converted back to its code
    ''' before saving, and the form closes afterwards.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If BadDataOn() Then Exit Sub
        Dim svcUtil As New InovarServices.GLOBAL_.UtilService
        Dim svc As New InovarServices.GLOBAL_.EscolaService
        If Trim(Me.txtCodAgrp.Text) <> "" Then
            svc.GravaAgrupamentoMISI_Pessoal(Me.txtCodAgrp.Text, Me.txtNomeAgrp.Text, Not UserHelper.EscolaEscolaContinente, UserHelper.LogUtilizadorIP)
        End If
        If Trim(Me.txtCodEscola.Text) <> "" Then
            svc.GravaEscolaMISI_Pessoal(Me.txtCodEscola.Text, Me.txtAgrupID.Text, Me.txtNomeEscola.Text, Me.chkSedeEscola.Checked, svcUtil.DaCodFreguesia_Pessoal(Me.cmbFreguesia.SelectedValue), Not UserHelper.EscolaEscolaContinente, UserHelper.LogUtilizadorIP)
        End If

        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True after showing all collected messages at once. Each section is checked only if
    ''' any of its fields is filled, so an empty form passes. As a side effect, it rewrites
    ''' txtAgrupID before btnSave_Click reads it.
    ''' </summary>
    Private Function BadDataOn() As Boolean
        Dim Message As List(Of String) = New List(Of String)
        Dim svcUtil As New InovarServices.GLOBAL_.UtilService
        Dim sCodAgrp As String = Me.txtCodAgrp.Text
        Dim sNomeAgrp As String = Me.txtNomeAgrp.Text

        Dim bAgrupamento As Boolean = ((sCodAgrp <> "") OrElse (sNomeAgrp <> ""))


        Dim sCodEscola As String = Me.txtCodEscola.Text
        Dim sIAG As String = Me.txtAgrupID.Text
        Dim sNomeEsc As String = Me.txtNomeEscola.Text
        Dim NoDistric As Boolean = (Me.cmbDistrito.SelectedItem Is Nothing)
        Dim NoConcelho As Boolean = (Me.cmbConcelho.SelectedItem Is Nothing)
        Dim NoFreguesia As Boolean = (Me.cmbFreguesia.SelectedItem Is Nothing)

        Dim bEscola As Boolean = ((sCodEscola <> "") OrElse (sIAG <> "") OrElse (sNomeEsc <> "") _
                                  OrElse (Not NoDistric) OrElse (Not NoConcelho) OrElse (Not NoFreguesia))

        If bAgrupamento Then
            If (IsNumeric(sCodAgrp) = False OrElse sCodAgrp.Length <> 6) Then Message.Add("Código do agrupamento inválido.")
            If sNomeAgrp = "" Then Message.Add("Nome do agrupamento inválido.")
        End If

        If bEscola Then
            If (IsNumeric(sCodEscola) = False OrElse sCodEscola.Length <> 6) Then Message.Add("Código da escola inválido.")
            If Trim(sIAG) = "" Then sIAG = "0"

            ' An agrupamento ID with no name found is not reported as an error. Instead it is
            ' replaced by "0", which is the value then saved with the school.
            If New EscolaService().DaNomeEscolaAgrupamentoMISI_Pessoal(svcUtil.TryGetValue(Of String)(sIAG, "0")) = "" Then
                'corrige o IAG para 0
                Me.txtAgrupID.Text = "0"
            End If


            If sNomeEsc = "" Then Message.Add("Nome da escola inválido.")
            ' All three levels must be selected; a missing level in any of them gives one combined
            ' message.
            If (NoDistric OrElse NoConcelho OrElse NoFreguesia) Then Message.Add("Freguesia inválida.")
        End If


        If Message.Count = 0 Then
            Return False
        End If

        Utils.MostraMessageBox("Validação", String.Join(vbNewLine, Message))

        Return True

    End Function

    ''' <summary>
    ''' The Tag keeps the last loaded district, so selecting the same district again does not reload
    ''' the concelho list. On the first real selection the Tag's -100 never matches.
    ''' </summary>
    Private Sub CmbDistrito_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDistrito.SelectedValueChanged
        If (Me.cmbDistrito.SelectedItem Is Nothing) Or Me.Inicio Then Exit Sub
        If (CInt(Me.cmbDistrito.SelectedValue) <> CInt(Me.cmbDistrito.Tag)) Then
            Me.cmbDistrito.Tag = Me.cmbDistrito.SelectedValue
            CarregaComboConcelhos(CInt(Me.cmbDistrito.SelectedValue))
        End If
    End Sub

    Private Sub CmbConcelho_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConcelho.SelectedValueChanged
        If (Me.cmbConcelho.SelectedItem Is Nothing) Or Me.Inicio Then Exit Sub
        If (CInt(Me.cmbConcelho.Tag) <> CInt(Me.cmbConcelho.SelectedValue)) Then
            Me.cmbConcelho.Tag = Me.cmbConcelho.SelectedValue
            CarregaComboFreguesias(CInt(Me.cmbConcelho.SelectedValue))
        End If
    End Sub
#End Region

#Region "METODOS PRIVADOS"

    ''' <summary>
    ''' Users of the program type keep every control. For other users, the profile entry matching
    ''' Grupo and NomeDescritivo decides: full access keeps the save button, and otherwise it stays
    ''' visible only with create or edit permission.
    ''' </summary>
    Private Sub DefineAcesso()

        If Not UserHelper.TipoUtilizadorProgramaInovar Then


            Dim oAcesso As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            If oAcesso.AcessoTotal Then Exit Sub
            Me.btnSave.Visible = oAcesso.PCriar OrElse oAcesso.PEditar
        End If

    End Sub

#End Region

End Class
