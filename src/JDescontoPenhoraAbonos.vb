' Lets the user choose which abono groups of a penhora have _DescontaPenhora set, through a
' checkbox grid. PopulateForm adds one row per DTO and keeps that DTO in the row's Tag. Saving
' copies each checkbox back into its DTO, so the caller's list objects change in place. Then the
' form closes and raises GravouDados.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL

Public Class JDescontoPenhoraAbonos
    Private dirtyWarning As New WarningOnDirty

#Region "Eventos"
    Public Event GravouDados()
#End Region

#Region "Form"

#Region "New"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#End Region

#Region "Dispose"
    Private Sub DisposeHandlers()
        If GravouDadosEvent IsNot Nothing Then
            ' Every subscriber is removed so the disposed form keeps no references to its
            ' listeners.
            For Each d As [Delegate] In GravouDadosEvent.GetInvocationList
                RemoveHandler Me.GravouDados, CType(d, GravouDadosEventHandler)
            Next
        End If
    End Sub
#End Region

#Region "Procedimentos"
    Public Sub PopulateForm(ByVal DescricaoPenhora As String, _
                            ByRef LAbonos As List(Of DTOPessoalPenhoraAbono))

        Me.Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.Text &= " - " & DescricaoPenhora

        For Each abono As DTOPessoalPenhoraAbono In LAbonos
            DGAbonos.Rows.Add(abono._ClassifGrupoAbono, abono._DescricaoGrupoAbono, abono._DescontaPenhora)
            ' The Tag links the row to its DTO, so saving writes back without searching the list.
            DGAbonos.LastRow.Tag = abono
        Next

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default

    End Sub
#End Region

    Private Sub cmdGravar_Click(sender As System.Object, _
                                e As System.EventArgs) Handles CmdGravar.Click

        Me.Cursor = Cursors.WaitCursor

        Dim DescontaPenhora As Boolean
        For Each linha As DataGridViewRow In DGAbonos.Rows
            ' A cell whose Value is Nothing converts to False.
            DescontaPenhora = CBool(linha.Cells(dgtchkDesconta.Name).Value)
            CType(linha.Tag, DTOPessoalPenhoraAbono)._DescontaPenhora = DescontaPenhora
        Next

        Me.Cursor = Cursors.Default

        Me.Close()
        Me.Dispose()

        ' Raised only after Close and Dispose, so handlers should read the updated DTOs rather
        ' than this form's controls.
        RaiseEvent GravouDados()

        Me.DisposeHandlers()
    End Sub

    Private Sub JDescontoPenhoraAssocVencimento_Load(sender As System.Object, _
                                                     e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningCostumeTemplate("AlertGravarOK")
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
  
End Class
