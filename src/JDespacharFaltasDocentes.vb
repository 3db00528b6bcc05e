' Shows the teacher absences grouped with one absence record and records a dispatch decision on
' them. The caller sets idFaltaFuncionario, Despacho_Deferido, Observacoes_Despacho and
' RectificarFalta, then calls PopulateForm to fill the grid. Each grid row keeps its FaltaDocente
' in Tag. Yes saves the dispatch for every listed absence and raises GravouDadosSim, while No
' saves it only on the one record and raises GravouDadosNao.
Imports InovarServices
Imports InovarDal
Imports Gizmox.WebGUI.Forms
Public Class JDespacharFaltasDocentes
    Inherits InovarMais.Core.Web.FormBase

#Region " Component Designer Generated Code "

    Public Sub New()
        MyBase.New()
        'This call is required by the Component Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub


#End Region


#Region " Property & Variables "

    Public Event GravouDadosSim()
    Public Event GravouDadosNao()

    ''' <summary>
    ''' Absence whose group is listed. It must be set before PopulateForm, and BtNao saves to this
    ''' record.
    ''' </summary>
    Private _idFaltaFuncionario As Integer
    <ComponentModel.Browsable(False)>
    Public Property idFaltaFuncionario As Integer
        Get
            Return _idFaltaFuncionario
        End Get
        Set(value As Integer)
            _idFaltaFuncionario = value
        End Set
    End Property

    Private _Observacoes_Despacho As String
    <ComponentModel.Browsable(False)>
    Public Property Observacoes_Despacho As String
        Get
            Return _Observacoes_Despacho
        End Get
        Set(value As String)
            _Observacoes_Despacho = value
        End Set
    End Property

    Private _Despacho_Deferido As Boolean
    <ComponentModel.Browsable(False)>
    Public Property Despacho_Deferido As Boolean
        Get
            Return _Despacho_Deferido
        End Get
        Set(value As Boolean)
            _Despacho_Deferido = value
        End Set
    End Property

    ''' <summary>
    ''' When true, BtNao flags the record for rectification and leaves the deferral empty instead of
    ''' storing Despacho_Deferido.
    ''' </summary>
    Private _RectificarFalta As Boolean
    <ComponentModel.Browsable(False)>
    Public Property RectificarFalta As Boolean
        Get
            Return _RectificarFalta
        End Get
        Set(value As Boolean)
            _RectificarFalta = value
        End Set
    End Property


#End Region

#Region " Methods "

    Public Sub PopulateForm()
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor


        FillDGListaFaltasDocente()

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Rows follow the loader's order. Each Tag holds its FaltaDocente, so btSim can recover ids
    ''' without reading cells.
    ''' </summary>
    Private Sub FillDGListaFaltasDocente()

        Dim ListaFaltas As List(Of FaltaDocente) = New FaltasDocenteLoader().LoadFaltasDoMesmoGrupoRegistoFalta(idFaltaFuncionario)

        For Each f As FaltaDocente In ListaFaltas
            Me.DGListaFaltasDocente.Rows.Add(f.DataComunicacao, f.DataAutorizacao, f.DataFalta, f.TipoFalta, f.DiaDaSemana, f.NumeroTempos, f.SegundaFaltaDoDia)

            ' The last row is the one just added.
            Me.DGListaFaltasDocente.Rows(Me.DGListaFaltasDocente.Rows.Count - 1).Tag = f

        Next
        ' Wrapping must be set before AutoResizeRows so that rows grow to fit long text.
        DGListaFaltasDocente.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
        DGListaFaltasDocente.AutoResizeRows()

    End Sub

#End Region

#Region " EventHadnlers "


    ''' <summary>
    ''' Gathers one id per grid row, so three listed absences give three ids in a single
    ''' GravaDespacho call.
    ''' </summary>
    Private Sub btSim_Click(sender As Object, e As EventArgs) Handles BtSim.Click

        Dim ListaFaltas As List(Of Integer) = New List(Of Integer)
        Dim f As FaltaDocente
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaFaltasDocente.Rows

            f = CType(r.Tag, FaltaDocente)

            ListaFaltas.Add(f.idFaltaFuncionario)
        Next


        Dim _loader As FaltasDocenteLoader = New FaltasDocenteLoader
        _loader.GravaDespacho(ListaFaltas, Despacho_Deferido, Observacoes_Despacho, RectificarFalta, UserHelper.LogUtilizadorIP)

        ' GravouDadosSim handlers run after the form is closed and disposed.
        Me.Close()
        Me.Dispose()

        RaiseEvent GravouDadosSim()
    End Sub

    Private Sub BtNao_Click(sender As Object, e As EventArgs) Handles BtNao.Click


        ' Only the record with idFaltaFuncionario is written here, not the whole group.
        Dim indexFalta As New InovarDal.DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
        If RectificarFalta Then
            indexFalta.RectificarRegistoFalta = True
            indexFalta.DeferidoHasValue = False
        Else
            indexFalta.RectificarRegistoFalta = False
            indexFalta.Deferido = Despacho_Deferido
        End If
        ' Stores the date only, with the time part dropped.
        indexFalta.DataDeferido = Date.Now().Date
        indexFalta.InformServicos = Observacoes_Despacho
        indexFalta.Save(UserHelper.LogUtilizadorIP)

        RaiseEvent GravouDadosNao()


        ' GravouDadosNao is raised before disposal, unlike btSim.
        Me.Dispose()
    End Sub



#End Region


End Class
