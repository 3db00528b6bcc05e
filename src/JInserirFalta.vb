' Edits or creates an absence type (code and description) together with its flags for discounting
' service time. The caller sets Detalhe (Nothing for a new type) and then calls PopulateForm,
' which fills the text boxes and loads the discount checkboxes by the absence key. Saving checks
' the fields and that the code and description are unique, then writes everything through
' FaltasLoader.Save. It then closes the form and raises GravouFalta. Each "more than 30" checkbox
' and its "total" checkbox are kept mutually exclusive.
Imports InovarDal
Imports InovarDal.DALPESSOAL
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Utilizadores
Imports InovarMais.Core
Imports Gizmox.WebGUI.Server

Public Class JInserirFalta
    Inherits FormWithAnoLectivo

#Region "Eventos"

    Public Event GravouFalta()

#End Region

#Region "Propriedades"

    Dim _Detalhe As Falta
    ''' <summary>
    ''' Stays 0 for a new type; it is passed to both uniqueness checks, to Save and to the discount
    ''' lookup.
    ''' </summary>
    Dim PKFalta As Integer = 0
    Dim PKFaltaDescontoTempoServ As Integer = 0
    ''' <summary>
    ''' Stays -1 unless an existing Detalhe supplies its own value; Save receives it either way.
    ''' </summary>
    Dim CodME As Integer = -1

    <System.ComponentModel.Browsable(False)> _
    Public Property Detalhe() As Falta
        Get
            Return _Detalhe
        End Get
        Set(ByVal value As Falta)
            _Detalhe = value
        End Set
    End Property

    Private dirtyWarning As New WarningOnDirty()

#End Region

#Region "Métodos Públicos"

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' Warnings are off while the fields are filled in code and are switched back on once
        ' filling ends.
        Me.dirtyWarning.SetWarningsToEnableTo(False)
        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        txtCodigoFalta.Validator = Utils.PositiveInteger()

        Me.FillTextBoxes()
        Me.FillDescontos()

        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Métodos Privados"

    ' Para Preencher as Caixas de Texto
    Private Sub FillTextBoxes()

        If (Not _Detalhe Is Nothing) Then
            ' The stored code has a one-character prefix that Mid from position 2 drops, e.g.
            ' "F12" shows as "12"; saving adds "F" back.
            txtCodigoFalta.Text = Mid(_Detalhe.CodigoFalta, 2, Len(_Detalhe.CodigoFalta))
            txtTipoFalta.Text = _Detalhe.TipoFalta
            Me.PKFalta = _Detalhe.idFalta
            Me.CodME = _Detalhe.codME
        Else

            Dim L As New FaltasLoader
            ' A new type proposes the next number after the last code, e.g. last 12 gives "13".
            txtCodigoFalta.Text = CStr(L.DaUltimoCodigoFalta() + 1)
            ' A new type's description is typed here; an existing type keeps its own.
            txtTipoFalta.ReadOnly = False
        End If
    End Sub

    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Me.Cursor = Cursors.WaitCursor

        ' Variáveis
        Dim L As New FaltasLoader

        If Trim(Me.txtCodigoFalta.Text) = "" Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Código da Falta")
            Me.txtCodigoFalta.Focus()
            Exit Sub
        End If

        If Trim(Me.txtTipoFalta.Text) = "" Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Tipo de Falta")
            Me.txtTipoFalta.Focus()
            Exit Sub
        End If

        ' The check uses the same "F"-prefixed form that Save stores, together with the current
        ' record's key.
        If L.VerificaJaExisteCodigoFalta(Me.PKFalta, "F" & Me.txtCodigoFalta.Text) = True Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação de Dados", "Já existe este Código de Falta")
            Me.txtCodigoFalta.Focus()
            Exit Sub
        End If

        If L.VerificaJaExisteTipoFalta(Me.PKFalta, Me.txtTipoFalta.Text) = True Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação de Dados", "Já existe este Tipo de Falta")
            Me.txtTipoFalta.Focus()
            Exit Sub
        End If

        ' Each checkbox state is sent as is, so unchecked means no discount for that category.
        L.Save(Me.PKFalta, Me.CodME, "F" & Me.txtCodigoFalta.Text, Me.txtTipoFalta.Text, Me.ckbAntiguidade_Mais30.Checked, Me.ckbAntiguidade_Total.Checked, Me.ckbProgressao_Mais30.Checked, Me.ckbProgressao_Total.Checked, Me.ckbConcurso_Mais30.Checked, Me.ckbConcurso_Total.Checked, Me.ckbAposentacao_Total.Checked, UserHelper.LogUtilizadorIP)

        ' GravouFalta is raised only after the form is closed and disposed, so handlers run with
        ' the form already gone.
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouFalta()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillDescontos()
        ' Looks up the discount row whose foreign key is PKFalta; when none is found (IsNew),
        ' every checkbox keeps its default state.
        Dim FTS As New FaltasDescontaTempoServico(FaltasDescontaTempoServico.Columns.Fk_Falta, Me.PKFalta)

        If Not FTS.IsNew Then
            Me.PKFaltaDescontoTempoServ = FTS.Pk_FaltaDescontaTempoServico

            Me.ckbAntiguidade_Mais30.Checked = FTS.Antig30Mais
            Me.ckbAntiguidade_Total.Checked = FTS.AntigTotal

            Me.ckbProgressao_Mais30.Checked = FTS.Prog30Mais
            Me.ckbProgressao_Total.Checked = FTS.ProgTotal

            Me.ckbConcurso_Mais30.Checked = FTS.Conc30Mais
            Me.ckbConcurso_Total.Checked = FTS.ConcTotal

            ' Retirement has only a "total" flag, so it has no exclusive partner.
            Me.ckbAposentacao_Total.Checked = FTS.AposentTotal
        End If
    End Sub

    ''' <summary>
    ''' Checking one box of a pair clears the other, and unchecking leaves the partner alone. The
    ''' partner's handler acts only on True, so clearing it never triggers a loop.
    ''' </summary>
    Private Sub ckbAntiguidade_Mais30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbAntiguidade_Mais30.CheckedChanged
        If Me.ckbAntiguidade_Mais30.Checked = True Then
            Me.ckbAntiguidade_Total.Checked = False
        End If
    End Sub

    Private Sub ckbAntiguidade_Total_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbAntiguidade_Total.CheckedChanged
        If Me.ckbAntiguidade_Total.Checked = True Then
            Me.ckbAntiguidade_Mais30.Checked = False
        End If
    End Sub

    Private Sub ckbProgressao_Mais30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbProgressao_Mais30.CheckedChanged
        If Me.ckbProgressao_Mais30.Checked = True Then
            Me.ckbProgressao_Total.Checked = False
        End If
    End Sub

    Private Sub ckbProgressão_Total_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbProgressao_Total.CheckedChanged
        If Me.ckbProgressao_Total.Checked = True Then
            Me.ckbProgressao_Mais30.Checked = False
        End If
    End Sub

    Private Sub ckbConcurso_Mais30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbConcurso_Mais30.CheckedChanged
        If Me.ckbConcurso_Mais30.Checked = True Then
            Me.ckbConcurso_Total.Checked = False
        End If
    End Sub

    Private Sub ckbConcurso_Total_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbConcurso_Total.CheckedChanged
        If Me.ckbConcurso_Total.Checked = True Then
            Me.ckbConcurso_Mais30.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Links the dirty warning to the save button and to the form's controls when the form loads.
    ''' </summary>
    Private Sub JInserirFalta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.dirtyWarning.SetWarningControl(Me.CmdGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

#End Region

End Class
