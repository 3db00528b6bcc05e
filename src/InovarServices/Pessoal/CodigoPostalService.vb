Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The postal codes (Misi.T_Codigos_Postais) the program looks up.</summary>
    Public Class CodigoPostalService

        ''' <summary>Creates the postal code CP4-CP3 with its locality, or gives the existing one that locality.</summary>
        Public Sub Upsert(CP4 As String, CP3 As String, Localidade As String, LogUtilizadorIP As String)
            Dim p = {SQL.Parameter("cp4", CP4), SQL.Parameter("cp3", CP3), SQL.Parameter("loc", Localidade)}
            If SQL.X(SQL.BdItem.Misi, "UPDATE T_Codigos_Postais SET Localidade = @loc WHERE Codigo = @cp4 AND COALESCE(CP3, '') = @cp3", p) = 0 Then
                SQL.X(SQL.BdItem.Misi, "INSERT INTO T_Codigos_Postais (Codigo, CP3, Localidade) VALUES (@cp4, @cp3, @loc)", p)
            End If
        End Sub

    End Class

End Namespace
