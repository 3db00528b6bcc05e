Imports System.Runtime.Serialization

Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' The rights of one profile (NomePerfil) on one screen (DescSubMenu) of a top menu
    ''' (DescMenuPai). A profile that may create, edit and delete has AcessoTotal; one with any right
    ''' or read-only access sees the screen (Visivel).
    ''' </summary>
    <DataContract>
    Public Class configuracaodeAcesso

        ''' <summary>
        ''' Every parameter is optional, so New() gives a profile with no rights: AcessoTotal and
        ''' Visivel are both False. Deserialization with DataContractSerializer does not run this
        ''' constructor, so those two then come from the serialized data.
        ''' </summary>
        Public Sub New(Optional Pk_AcessosPerfil As Integer = 0, Optional DescSubMenu As String = "", Optional FK_PerfilDaAplicacao As Integer = 0,
                       Optional DescMenuPai As String = "", Optional NomePerfil As String = "", Optional PCriar As Boolean = False,
                       Optional PEditar As Boolean = False, Optional PApagar As Boolean = False, Optional SoLeitura As Boolean = False,
                       Optional Observacoes As String = "")
            Me.Pk_AcessosPerfil = Pk_AcessosPerfil
            Me.DescSubMenu = DescSubMenu
            Me.FK_PerfilDaAplicacao = FK_PerfilDaAplicacao
            Me.DescMenuPai = DescMenuPai
            Me.NomePerfil = NomePerfil
            Me.PCriar = PCriar
            Me.PEditar = PEditar
            Me.PApagar = PApagar
            Me.SoLeitura = SoLeitura
            Me.Observacoes = Observacoes
            ' Both flags are derived only here; setting PCriar, PEditar, PApagar or SoLeitura
            ' later leaves them unchanged. For example, create and edit without delete give
            ' AcessoTotal False and Visivel True; SoLeitura alone gives Visivel True and
            ' AcessoTotal False.
            AcessoTotal = PCriar AndAlso PEditar AndAlso PApagar
            Visivel = PCriar OrElse PEditar OrElse PApagar OrElse SoLeitura
        End Sub

        <DataMember> Public Property Pk_AcessosPerfil As Integer
        <DataMember> Public Property DescSubMenu As String
        <DataMember> Public Property FK_PerfilDaAplicacao As Integer
        <DataMember> Public Property DescMenuPai As String
        <DataMember> Public Property NomePerfil As String
        <DataMember> Public Property PCriar As Boolean
        <DataMember> Public Property PEditar As Boolean
        <DataMember> Public Property PApagar As Boolean
        <DataMember> Public Property SoLeitura As Boolean
        ''' <summary>
        ''' These Strings have no initializer, so the "" defaults come only through the constructor;
        ''' a member missing from serialized data stays Nothing.
        ''' </summary>
        <DataMember> Public Property Observacoes As String
        ''' <summary>
        ''' Both are settable on their own, and nothing keeps them in step with the four rights
        ''' after construction.
        ''' </summary>
        <DataMember> Public Property AcessoTotal As Boolean
        <DataMember> Public Property Visivel As Boolean

    End Class

End Namespace
