Imports InovarServices.DALDTOs

''' <summary>The whole of one non-teaching staff member's absence (hours and half days instead of periods); see JFaltasCompletaDocente.</summary>
Public Class JFaltasCompletaNaoDocente
    Inherits JFaltasCompletaDocente

    Public Shadows Event GravouDados(TipoAutorizacao As String, DataAutorizacao As String, IDFaltaFuncionario As Integer, Horas As Integer, Falta As String, TipoDespacho As String)

    Public Sub New()
        Docente = False
    End Sub

    Protected Overrides Sub AvisaGravou(TipoAutorizacao As String, DataAutorizacao As String, IDFaltaFuncionario As Integer, Registo As DTOFaltasFuncionario, Falta As String, TipoDespacho As String)
        RaiseEvent GravouDados(TipoAutorizacao, DataAutorizacao, IDFaltaFuncionario, If(Registo Is Nothing, 0, CInt(Registo.Horas)), Falta, TipoDespacho)
    End Sub

End Class
