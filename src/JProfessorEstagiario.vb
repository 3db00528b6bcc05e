' Edits a trainee teacher's semester and supervisor NIF. PopulateForm keeps a reference to the
' caller's DTO, fills the semester combo and shows the DTO's current values. Guardar validates the
' input and writes the values straight back into that same DTO object. It then closes the form and
' raises GravouEstagio, so the caller reads the results from the DTO it passed in. PopulateForm
' must run before saving, because the save handler dereferences _dtoProfEstagiario.
Option Strict Off
Option Explicit On

Imports InovarServices

Public Class JProfessorEstagiario
    Inherits InovarMais.Core.Web.FormBase

#Region "Propriedades"
    Private ServicoComboBox As New GLOBAL_.ComboBoxService
    Private _dtoProfEstagiario As DALDTOs.DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario = Nothing
#End Region

#Region "Eventos"
    Public Event GravouEstagio()
#End Region

#Region "Metodos"

    ''' <summary>
    ''' Builds an in-memory ID/description table with IDs 0 to 4. ID 0 is the "--" placeholder,
    ''' which the save handler rejects as no semester.
    ''' </summary>
    Private Sub CarregaComboSemestres()
        Dim dtOrdem As DataTable = New DataTable

        dtOrdem.Columns.Add("ID", GetType(System.Int32))
        dtOrdem.Columns.Add("Descricao", GetType(System.String))

        dtOrdem.AcceptChanges()
        dtOrdem.Rows.Add(0, "--")
        dtOrdem.Rows.Add(1, "1")
        dtOrdem.Rows.Add(2, "2")
        dtOrdem.Rows.Add(3, "3")
        dtOrdem.Rows.Add(4, "4")

        CmbEstagioSemestre.Tag = -1000
        CmbEstagioSemestre.DataSource = dtOrdem.DefaultView
        CmbEstagioSemestre.DisplayMember = "Descricao"
        CmbEstagioSemestre.ValueMember = "ID"
        ' The placeholder is the default until PopulateForm assigns the stored semester.
        CmbEstagioSemestre.SelectedValue = 0

    End Sub

    Public Sub PopulateForm(ByVal dtoProfEstagiario As DALDTOs.DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        _dtoProfEstagiario = dtoProfEstagiario

        CarregaComboSemestres()

        ' These are assigned only after the combo is loaded, so that SelectedValue can match an ID
        ' in the bound data source.
        CmbEstagioSemestre.SelectedValue = _dtoProfEstagiario._Semestre
        txtEstagioNIFOrientdor.Text = _dtoProfEstagiario._Orientador

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

#End Region

#Region "Eventos"
    Private Sub bntGuardar_Click(sender As Object, e As EventArgs) Handles bntGuardar.Click
        If (CmbEstagioSemestre.SelectedItem Is Nothing) Then
            MyMsg.W("Não indicou o semestre")
            Exit Sub
        End If

        ' A missing selection and the placeholder ID 0 both give the same warning.
        If (CInt(CmbEstagioSemestre.SelectedValue) = 0) Then
            MyMsg.W("Não indicou o semestre")
            Exit Sub
        End If

        If Trim(txtEstagioNIFOrientdor.Text) = "" Then
            MyMsg.W("Não indicou o Nif do orientador.")
            Exit Sub
        End If

        If txtEstagioNIFOrientdor.Text.Length > 9 Then
            MyMsg.W("NIF inválido.")
            Exit Sub
        End If

        ' IsNumeric alone would accept strings such as "1.5" or " 12". The Like pattern rejects
        ' any character outside 0-9, so only plain digits of at most nine characters reach CInt,
        ' and 999999999 fits in Int32.
        If Not (IsNumeric(txtEstagioNIFOrientdor.Text)) OrElse txtEstagioNIFOrientdor.Text Like "*[!0-9]*" Then
            MyMsg.W("NIF inválido.")
            Exit Sub
        End If

        ' ValidaNIF is applied only when the school is neither multi-currency nor São Tomé and
        ' Príncipe. Otherwise any digit string up to nine characters is accepted.
        If UserHelper.EscolaMultiMoeda = False AndAlso UserHelper.EscolaPortuguesaSaoTomePrincipe = False AndAlso (GLOBAL_.UtilService.ValidaNIF(CInt(txtEstagioNIFOrientdor.Text)) = False) Then
            MyMsg.W("NIF inválido.")
            Exit Sub
        End If


        ' Writes into the caller's DTO by reference; nothing is persisted here.
        _dtoProfEstagiario._Semestre = CInt(CmbEstagioSemestre.SelectedValue)
        _dtoProfEstagiario._Orientador = txtEstagioNIFOrientdor.Text

        Me.Close()
        Me.Dispose()

        Me.Close()
        Me.Dispose()

        ' The event is raised after Close and Dispose, so handlers should read the DTO rather than
        ' this form's controls.
        RaiseEvent GravouEstagio()

    End Sub
#End Region

End Class
