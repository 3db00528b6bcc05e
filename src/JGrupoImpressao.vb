' A form for naming a print group: PopulateForm must run first to store the group key, report code
' and record list, then the save button checks the name, saves the group through the service and
' raises GravouRegisto with the key the save returns.
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms

Imports InovarServices.DALDTOsPESSOAL
Imports InovarDAL
Imports InovarMais.Core
Public Class JGrupoImpressao
    Inherits InovarMais.Core.Web.FormBase

    Private _LRegistos As New List(Of String)
    ''' <summary>
    ''' Stays zero unless PopulateForm sets it, and goes unchanged into both the duplicate-name
    ''' check and the save.
    ''' </summary>
    Private _PKGrupo As Integer = 0
    Private _CodigoReport As String = ""

    Public Event GravouRegisto(ByVal PKGrupo As Integer)


    Public Sub PopulateForm(PKGrupo As Integer, NomeGrupo As String, CodigoReport As String, LRegistos As List(Of String))

        _PKGrupo = PKGrupo
        _CodigoReport = CodigoReport
        _LRegistos = LRegistos


        txtNomeGrupo.Text = NomeGrupo

    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Me.Cursor = Cursors.WaitCursor

        If Trim(txtNomeGrupo.Text) = "" Then
            ' The cursor is reset before each early exit so the form does not stay in the wait
            ' state.
            Me.Cursor = Cursors.Default
            MyMsg.W("Nome inválido.")
            Exit Sub
        End If

        Dim SVC_TG As New InovarServices.Pessoal.TabelasGeraisService

        If SVC_TG.CheckJaExisteNomeGrupoImpressao(_PKGrupo, _CodigoReport, txtNomeGrupo.Text) = True Then
            Me.Cursor = Cursors.Default
            MyMsg.W("Já existe este nome de grupo.")
            Exit Sub
        End If


        Dim _Grupo As New InovarServices.DALDTOsPESSOAL.DTOGrupoImpressao(_PKGrupo, _CodigoReport, txtNomeGrupo.Text, "", _LRegistos)

        Dim PK As Integer = SVC_TG.SaveGrupoImpressao(_Grupo, UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()
        ' The event is raised after Close and Dispose, so handlers run once this form is already
        ' disposed.
        RaiseEvent GravouRegisto(PK)
    End Sub

End Class
