Imports Gizmox.WebGUI.Forms

Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs

''' <summary>
''' Dialog that collects two payment dates and returns them, together with a path and list of
''' integers from the caller, through EscolheuDatas. PopulateForm must run first: it stores the path
''' and list, presets both date pickers to the same date and applies access rules. Confirming closes
''' the form and raises the event with date-only values.
''' </summary>
Public Class JFicheiroSepaMillenium
    Inherits FormBase
    Implements InovarServices.IConfigureAccess

#Region "Variaveis"

    ''' <summary>
    ''' Kept from PopulateForm only to be passed back unchanged through EscolheuDatas; empty until
    ''' then.
    ''' </summary>
    Dim _Caminho As String = ""
    Dim _ListaFF As List(Of Integer) = New List(Of Integer)

#End Region

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Banco"
        End Get
    End Property

#Region "Eventos"
    Public Event EscolheuDatas(Caminho As String, ListaFF As List(Of Integer), DataMillenium As Date, DataOutros As Date)


#End Region

#Region "Metodos"

    Public Sub PopulateForm(Caminho As String, ListaFF As List(Of Integer), DataT As Date)
        Me.Cursor = Cursors.WaitCursor

        Me._Caminho = Caminho
        Me._ListaFF = ListaFF

        dtpDiaMillennium.Value = DataT
        dtpDiaOutros.Value = DataT

        DefineAcesso()

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Botoes"

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Me.Close()
        Me.Dispose()
        RaiseEvent EscolheuDatas(_Caminho, _ListaFF, Me.dtpDiaMillennium.Value.Date, Me.dtpDiaOutros.Value.Date)
    End Sub

#End Region

#Region "Acessos"

    Private Sub DefineAcesso()
        ' Users flagged by TipoUtilizadorProgramaInovar keep the confirm button as designed;
        ' others see it only if the profile matching Grupo and NomeDescritivo grants PCriar.
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            Dim LPerm As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            Me.BtGravar.Visible = LPerm.PCriar
        End If
    End Sub

#End Region

End Class
