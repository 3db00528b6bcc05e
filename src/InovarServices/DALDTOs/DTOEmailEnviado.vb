Namespace Global.InovarServices.DALDTOs

    ''' <summary>An e-mail the program sent (or tried to send) to a staff member, with its attachments and, when it failed, the error.</summary>
    Public Class DTOEmailEnviado
        Public Property PK_EmailEnviado As Integer
        Public Property Utilizador As String = ""
        Public Property FK_Utilizador As Integer
        Public Property FK_Pessoal As Integer
        Public Property FK_Guia As Integer
        ''' <summary>
        ''' This is the only Date property here; the send time is not kept as a string.
        ''' </summary>
        Public Property DataEnvio As Date
        Public Property Remetente As String = ""
        Public Property Destinatario As String = ""
        Public Property Assunto As String = ""
        Public Property Texto As String = ""
        Public Property NomeDestinatario As String = ""
        Public Property Enviado As Boolean
        Public Property Erro As String = ""
        ''' <summary>
        ''' This has no initializer, so it holds whatever list the constructor is given, Nothing
        ''' included. Callers should check it before looping over it.
        ''' </summary>
        Public Property Anexos As List(Of DTOAnexoEmail)
        Public Property Tipo As Integer

        ''' <summary>
        ''' There is no parameterless constructor, so every instance must supply all fifteen values
        ''' in this order.
        ''' </summary>
        Public Sub New(pk As Integer, utilizador As String, fkUtilizador As Integer, fkPessoal As Integer, fkGuia As Integer, dataEnvio As Date,
                       remetente As String, destinatario As String, assunto As String, texto As String, nomeDestinatario As String,
                       enviado As Boolean, erro As String, anexos As List(Of DTOAnexoEmail), tipo As Integer)
            ' VB is case-insensitive, so lowercase parameters such as utilizador hide Utilizador.
            ' Those lines need Me., while names that differ, such as pk and fkUtilizador, can be
            ' assigned directly.
            PK_EmailEnviado = pk : Me.Utilizador = utilizador : FK_Utilizador = fkUtilizador : FK_Pessoal = fkPessoal : FK_Guia = fkGuia
            Me.DataEnvio = dataEnvio : Me.Remetente = remetente : Me.Destinatario = destinatario : Me.Assunto = assunto : Me.Texto = texto
            Me.NomeDestinatario = nomeDestinatario : Me.Enviado = enviado : Me.Erro = erro : Me.Anexos = anexos : Me.Tipo = tipo
        End Sub
    End Class

End Namespace
