Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The images the program keeps in the Imagens database.</summary>
    Partial Public Class ImagensService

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

        ''' <summary>The key of the staff member's photo row; 0 when there is none.</summary>
        Public Function GetPKImagemPessoal(IDPessoal As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Imagens, "SELECT PK_ImagemPessoal FROM ImagemPessoal WHERE FK_Pessoal = @pessoal LIMIT 1", SQL.Parameter("pessoal", IDPessoal))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>Stores the photo in the row IDImagem, or in a new row when it is 0; returns the row's key.</summary>
        Public Function GravaFotoPessoal(IDImagem As Integer, IDPessoal As Integer, Foto As Byte(), LogUtilizador As String) As Integer
            If IDImagem = 0 Then
                Return CInt(SQL.Q(SQL.BdItem.Imagens, "INSERT INTO ImagemPessoal (FK_Pessoal, Foto, Utilizador, DataAlteracao) VALUES (@pessoal, @foto, @utilizador, NOW()); SELECT LAST_INSERT_ID()",
                                  SQL.Parameter("pessoal", IDPessoal), SQL.Parameter("foto", Foto), SQL.Parameter("utilizador", LogUtilizador)).Rows(0)(0))
            End If
            SQL.X(SQL.BdItem.Imagens, "UPDATE ImagemPessoal SET FK_Pessoal = @pessoal, Foto = @foto, Utilizador = @utilizador, DataAlteracao = NOW() WHERE PK_ImagemPessoal = @pk",
                  SQL.Parameter("pessoal", IDPessoal), SQL.Parameter("foto", Foto), SQL.Parameter("utilizador", LogUtilizador), SQL.Parameter("pk", IDImagem))
            Return IDImagem
        End Function

        ''' <summary>The staff member's photo as a reader whose first column holds the image (no row when there is none).</summary>
        Public Function DaFotoPessoal(IDPessoal As Integer) As IDataReader
            Return SQL.Q(SQL.BdItem.Imagens, "SELECT Foto FROM ImagemPessoal WHERE FK_Pessoal = @pessoal LIMIT 1", SQL.Parameter("pessoal", IDPessoal)).CreateDataReader()
        End Function

        ''' <summary>The school's logo as a reader whose first column holds the image (no row when there is none).</summary>
        Public Function DaFotoLogotipoEscola(IDEscola As Integer) As IDataReader
            Return SQL.Q(SQL.BdItem.Imagens, "SELECT LogotipoEscola FROM LogotiposRelatoriosPessoal WHERE Fk_Escola = @escola LIMIT 1", SQL.Parameter("escola", IDEscola)).CreateDataReader()
        End Function

    End Class

End Namespace
