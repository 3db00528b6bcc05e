Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The images the program keeps in the Imagens database.</summary>
    Public Class ImagensService

        ''' <summary>The report logos of the school (table LogotiposRelatoriosPessoal); a DTO with no images when the school has none.</summary>
        Public Function DaLogotiposRelatoriosByte(IDEscola As Integer) As DALDTOs.DTOLogotiposRelatoriosByte
            Dim dto As New DALDTOs.DTOLogotiposRelatoriosByte
            Dim dt = SQL.Q(SQL.BdItem.Imagens, "SELECT LogotipoEscola, LogotipoEscolaDireita, LogotipoME FROM LogotiposRelatoriosPessoal WHERE Fk_Escola = @escola LIMIT 1",
                           SQL.Parameter("escola", IDEscola))
            If dt.Rows.Count = 1 Then
                Dim r = dt.Rows(0)
                If Not IsDBNull(r("LogotipoEscola")) Then dto.Logotipo_Escola = CType(r("LogotipoEscola"), Byte())
                If Not IsDBNull(r("LogotipoEscolaDireita")) AndAlso CBool(r("LogotipoEscolaDireita")) Then dto.LogotipoEscola_Posicao = "D"
                If Not IsDBNull(r("LogotipoME")) Then dto.Logotipo_ME = CType(r("LogotipoME"), Byte())
            End If
            Return dto
        End Function

    End Class

End Namespace
