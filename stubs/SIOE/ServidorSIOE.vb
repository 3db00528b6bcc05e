' Stand-in for the SIOE public web service (SOAP 1.1 over plain HTTP on 127.0.0.1): checks each call's shape and answers its list operations (List*) with a ListaValoresResponse.
Imports System.Xml.Linq

Namespace Global.ServidoresLocais

    Public Class ServidorSIOE
        Inherits ServidorLocal
        Private Const NsSioe = "https://sioe.dgaep.gov.pt"
        Private Const NsResp = "http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Response"

        Public Sub New(endereco As String)
            MyBase.New(endereco, "SIOE")
        End Sub

        ''' <summary>A List* operation with a valid dataPesquisa gets Sucesso and no elements (this registry holds none); a malformed call gets an error in Erros or a SOAP fault.</summary>
        Protected Overrides Function Responde(p As PedidoRecebido) As Tuple(Of Integer, String, String)
            Dim soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
            Dim corpo = XDocument.Parse(p.Texto).Root.Element(soap + "Body")
            Dim op = If(corpo Is Nothing, Nothing, corpo.Elements().FirstOrDefault())
            Dim acao = If(p.Cabecalhos("SOAPAction"), "").Trim(""""c)
            If op Is Nothing OrElse op.Name.NamespaceName <> NsSioe OrElse acao <> NsSioe & "/SIOEPublicService/" & op.Name.LocalName Then
                Return Falha(soap, "Pedido SOAP sem operação ou com SOAPAction que não a nomeia")
            End If
            If Not op.Name.LocalName.StartsWith("List") Then Return Falha(soap, "Operação não disponível: " & op.Name.LocalName)
            Dim data As Date
            Dim valida = op.Element(XName.Get("dataPesquisa", NsSioe)) IsNot Nothing AndAlso Date.TryParse(op.Element(XName.Get("dataPesquisa", NsSioe)).Value, data)
            Dim i As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
            Dim resultado As New XElement(XName.Get(op.Name.LocalName & "Result", NsSioe), New XAttribute(XNamespace.Xmlns + "i", i.NamespaceName),
                If(valida, New XElement(XName.Get("Erros", NsSioe), New XAttribute(i + "nil", "true")),
                           New XElement(XName.Get("Erros", NsSioe), New XElement(XName.Get("SIOEServiceError", NsSioe),
                               New XElement(XName.Get("Codigo", NsSioe), 1), New XElement(XName.Get("Mensagem", NsSioe), "dataPesquisa inválida")))),
                New XElement(XName.Get("Sucesso", NsSioe), If(valida, "true", "false")),
                New XElement(XName.Get("Elementos", NsResp)))
            Dim env As New XElement(soap + "Envelope", New XElement(soap + "Body", New XElement(XName.Get(op.Name.LocalName & "Response", NsSioe), resultado)))
            Return Tuple.Create(200, "text/xml; charset=utf-8", env.ToString(SaveOptions.DisableFormatting))
        End Function

        Private Shared Function Falha(soap As XNamespace, msg As String) As Tuple(Of Integer, String, String)
            Dim env As New XElement(soap + "Envelope", New XElement(soap + "Body", New XElement(soap + "Fault",
                New XElement("faultcode", "s:Client"), New XElement("faultstring", msg))))
            Return Tuple.Create(500, "text/xml; charset=utf-8", env.ToString(SaveOptions.DisableFormatting))
        End Function
    End Class
End Namespace
