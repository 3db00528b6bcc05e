' Shows every non-teaching staff absence in the same request group as a given absence and records
' a dispatch decision on it. The caller sets idFaltaFuncionario, Observacoes_Despacho,
' Despacho_Deferido and RectificarFalta, then calls PopulateForm, which fills the grid and tags
' each row with its FaltaNaoDocente. BtSim saves the decision for all grouped absences through the
' loader, while BtNao saves it only for the absence identified by idFaltaFuncionario. Each button
' then closes and disposes the form and raises its own event.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Subsonic

Public Class JDespacharFaltasNaoDocentes
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Both events are raised after Close and Dispose, so handlers should not use this form's
    ''' controls.
    ''' </summary>
    Public Event GravouDadosSim()
    Public Event GravouDadosNao()

    ''' <summary>
    ''' Must be set before PopulateForm and before either button is clicked, because the grid load
    ''' and BtNao both read it.
    ''' </summary>
    Private _idFaltaFuncionario As Integer
    <Browsable(False)> _
    Public Property idFaltaFuncionario() As Integer
        Get
            Return _idFaltaFuncionario
        End Get
        Set(ByVal value As Integer)
            _idFaltaFuncionario = value
        End Set
    End Property

    Private _Observacoes_Despacho As String
    <Browsable(False)> _
    Public Property Observacoes_Despacho() As String
        Get
            Return _Observacoes_Despacho
        End Get
        Set(ByVal value As String)
            _Observacoes_Despacho = value
        End Set
    End Property

    Private _Despacho_Deferido As Boolean
    <Browsable(False)> _
    Public Property Despacho_Deferido() As Boolean
        Get
            Return _Despacho_Deferido
        End Get
        Set(ByVal value As Boolean)
            _Despacho_Deferido = value
        End Set
    End Property

    ''' <summary>
    ''' When true, BtNao marks the record for rectification and clears its deferral value instead of
    ''' storing Despacho_Deferido.
    ''' </summary>
    Private _RectificarFalta As Boolean
    <Browsable(False)> _
    Public Property RectificarFalta() As Boolean
        Get
            Return _RectificarFalta
        End Get
        Set(ByVal value As Boolean)
            _RectificarFalta = value
        End Set
    End Property

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Me.FillDGListaFaltasNaoDocente()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillDGListaFaltasNaoDocente()
        Dim oListFaltasNaoDocLoader As New FaltasNaoDocenteLoader()
        Dim ListFaltasDoMesmoPedido As List(Of FaltaNaoDocente) = oListFaltasNaoDocLoader.LoadFaltasDoMesmoGrupoRegistoFalta(idFaltaFuncionario)
        For Each oFaltaNaoDocente As FaltaNaoDocente In ListFaltasDoMesmoPedido
            DGListaFaltasNaoDocente.Rows.Add(oFaltaNaoDocente.DataComunicacao, oFaltaNaoDocente.DataAutorizacao, _
                                                        oFaltaNaoDocente.DataFalta, oFaltaNaoDocente.TipoFalta, _
                                                        oFaltaNaoDocente.DiaDaSemana, oFaltaNaoDocente.NumeroHoras, _
                                                        oFaltaNaoDocente.MeioDia)
            ' btSim_Click reads this tag back to get each row's id, so every grid row needs a
            ' FaltaNaoDocente tag.
            DGListaFaltasNaoDocente.Rows(DGListaFaltasNaoDocente.Rows.Count - 1).Tag = oFaltaNaoDocente
        Next

        ' http://support.gizmoxwebgui.com/default.aspx?scid=kb;en-us;248
        DGListaFaltasNaoDocente.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGListaFaltasNaoDocente.AutoResizeRows()
    End Sub

    Private Sub btSim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSim.Click
        Dim ListIdFaltasFuncionario As New List(Of Integer)

        ' Collecting an id from every row applies one decision to the whole group, not just to
        ' idFaltaFuncionario.
        For Each oDGRow As DataGridViewRow In DGListaFaltasNaoDocente.Rows
            Dim oFaltaNaoDocente As FaltaNaoDocente = oDGRow.Tag
            ListIdFaltasFuncionario.Add(oFaltaNaoDocente.idFaltaFuncionario)
        Next

        Dim oFaltasNaoDocenteLoader As New FaltasNaoDocenteLoader
        oFaltasNaoDocenteLoader.GravaDespacho(ListIdFaltasFuncionario, _
                                              Despacho_Deferido, _
                                              Observacoes_Despacho, _
                                              RectificarFalta, _
                                              UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDadosSim()
    End Sub

    Private Sub BtNao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNao.Click
        Dim oFaltaFuncionario As New InovarDal.DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
        ' For example, with RectificarFalta true the record gets RectificarRegistoFalta True and
        ' DeferidoHasValue False, and Deferido is not assigned.
        If RectificarFalta Then
            oFaltaFuncionario.RectificarRegistoFalta = True
            oFaltaFuncionario.DeferidoHasValue = False
        Else
            oFaltaFuncionario.RectificarRegistoFalta = False
            oFaltaFuncionario.Deferido = Despacho_Deferido
        End If

        ' Date.Now.Date stores today's date with the time part set to midnight.
        oFaltaFuncionario.DataDeferido = Date.Now.Date
        ' VB's Trim returns an empty string for Nothing, so unset observations are saved as empty
        ' text.
        oFaltaFuncionario.InformServicos = Trim(Observacoes_Despacho)
        oFaltaFuncionario.Save(UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDadosNao()
    End Sub
End Class
