Imports System.Runtime.Serialization

Namespace SIOEPublicWebService

    ' The public service's data contracts that the proxy's other files name but none holds.
    <DataContract(Name:="SIOEServiceError", [Namespace]:="https://sioe.dgaep.gov.pt")>
    Public Class SIOEServiceError
        ''' <summary>
        ''' This contract sits in a different XML namespace from the response contracts below.
        ''' Codigo here is an Integer, whereas CampoGenerico.Codigo is text.
        ''' </summary>
        <DataMember()> Public Property Codigo As Integer
        <DataMember()> Public Property Mensagem As String
    End Class

    ''' <summary>
    ''' DataContractSerializer matches the XML by this Name and Namespace, so changing either stops
    ''' responses from binding. KnownType lets it accept a ContasNacionais or Ambito element
    ''' wherever a CampoGenerico is declared.
    ''' </summary>
    <DataContract(Name:="CampoGenerico", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    <KnownType(GetType(ContasNacionais)), KnownType(GetType(Ambito))>
    Public Class CampoGenerico
        Implements System.ComponentModel.INotifyPropertyChanged
        ''' <summary>
        ''' With no Name on DataMember, the property name is the element name, so renaming Codigo or
        ''' Descricao changes what the serializer looks for.
        ''' </summary>
        <DataMember()> Public Property Codigo As String
        <DataMember()> Public Property Descricao As String
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' Raises PropertyChanged with this instance as sender. When no handler is attached,
        ''' RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' DataContractAttribute is not inherited, so each subclass declares its own contract name. The
    ''' subclass adds no members of its own.
    ''' </summary>
    <DataContract(Name:="Ambito", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class Ambito
        Inherits CampoGenerico
    End Class

    <DataContract(Name:="ListaValoresResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class ListaValoresResponse
        Inherits SIOEResponse
        ''' <summary>
        ''' A mixed array: each element may arrive as CampoGenerico or, through the known types, as
        ''' Ambito or ContasNacionais.
        ''' </summary>
        <DataMember()> Public Property Elementos As CampoGenerico()
    End Class

    <DataContract(Name:="SearchResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class SearchResponse
        Inherits SIOEResponse
        ''' <summary>
        ''' Each entity found is returned as a full GetResponse.
        ''' </summary>
        <DataMember()> Public Property Entidades As GetResponse()
    End Class

    <DataContract(Name:="CorpoGovernamental", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class CorpoGovernamental
        Inherits CampoGenerico
    End Class

    <DataContract(Name:="Link", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class Link
        <DataMember()> Public Property Url As String
    End Class

    <DataContract(Name:="Mapeamento", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class Mapeamento
        Inherits CampoGenerico
    End Class

    <DataContract(Name:="Morada", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class Morada
        <DataMember()> Public Property Endereco As String
    End Class

    <DataContract(Name:="Origem", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class Origem
        Inherits CampoGenerico
    End Class

    <DataContract(Name:="PlanoIgualdade", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class PlanoIgualdade
        Inherits CampoGenerico
    End Class

    <DataContract(Name:="RecursosHumanos", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response")>
    Public Class RecursosHumanos
        Inherits CampoGenerico
    End Class
End Namespace
