Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The payroll's monthly notes of each school and year (NotasMensais of the Pessoal database).</summary>
    Partial Public Class NotasMensaisService

        Public Function GetNotasMensais(IDEscola As Integer, Ano As Integer) As List(Of DTONotasMensais)
            ' Notes are sorted by month, then by Processo (as text), then by key. The key, Mes,
            ' TipoNota and Sistema are converted directly, so a null in any of them fails the
            ' conversion. A null Conclusao becomes an empty Date?, and TipoNota's integer is cast
            ' to the DTOs.Tipo enum as it stands.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM NotasMensais WHERE Fk_Escola = @escola AND Ano = @ano ORDER BY Mes, Processo, PK_NotasMensais",
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano)).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTONotasMensais(CInt(r("PK_NotasMensais")), VencimentosService.Inteiro(r("Fk_Pessoal")), VencimentosService.Texto(r("Nome")), VencimentosService.Texto(r("Processo")),
                                                        VencimentosService.Texto(r("Local")), VencimentosService.Texto(r("Descricao")), VencimentosService.Numero(r("Montante")), CInt(r("Mes")),
                                                        If(IsDBNull(r("Conclusao")), CType(Nothing, Date?), CDate(r("Conclusao"))), CType(CInt(r("TipoNota")), DTONotasMensais.Tipo), CBool(r("Sistema")))).ToList()
        End Function

        ''' <summary>Saves a note (a new one gets its key) and returns its key.</summary>
        Public Function SaveNotaMensal(IDEscola As Integer, Ano As Integer, Nota As DTONotasMensais, Utilizador As String) As Integer
            ' One parameter array serves both statements. The UPDATE leaves Fk_Escola, Ano and
            ' Sistema as stored, so only an insert sets them. An empty Conclusao is passed as
            ' Nothing, which the INSERT stores as the note having no completion date.
            Dim ps = {SQL.Parameter("pk", Nota.PK_NotasMensais), SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("pessoa", Nota.Fk_Pessoal),
                      SQL.Parameter("nome", Nota.Nome), SQL.Parameter("processo", Nota.Processo), SQL.Parameter("local", Nota.Local), SQL.Parameter("descricao", Nota.Descricao),
                      SQL.Parameter("montante", Nota.Montante), SQL.Parameter("mes", Nota.Mes), SQL.Parameter("conclusao", If(Nota.Conclusao.HasValue, CObj(Nota.Conclusao.Value), Nothing)),
                      SQL.Parameter("tipo", CInt(Nota.TipoNota)), SQL.Parameter("sistema", Nota.Sistema), SQL.Parameter("user", Utilizador)}
            ' A positive key means the row already exists; 0 or a negative key means a new note.
            If Nota.PK_NotasMensais > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE NotasMensais SET Fk_Pessoal = @pessoa, Nome = @nome, Processo = @processo, Local = @local, Descricao = @descricao, Montante = @montante, Mes = @mes, " &
                      "Conclusao = @conclusao, TipoNota = @tipo, Utilizador = @user WHERE PK_NotasMensais = @pk", ps)
            Else
                ' The INSERT and SELECT LAST_INSERT_ID run as one batch through Q, and the new key
                ' is read from the first cell. It is written back into Nota, so the caller's DTO
                ' carries the key afterwards.
                Nota.PK_NotasMensais = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO NotasMensais (Fk_Escola, Ano, Fk_Pessoal, Nome, Processo, Local, Descricao, Montante, Mes, Conclusao, TipoNota, Sistema, Utilizador) " &
                      "VALUES (@escola, @ano, @pessoa, @nome, @processo, @local, @descricao, @montante, @mes, @conclusao, @tipo, @sistema, @user); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
            End If
            Return Nota.PK_NotasMensais
        End Function

        ''' <summary>Deletes a note; False when there was none.</summary>
        Public Function DeleteNotaMensal(PK_NotasMensais As Integer) As Boolean
            ' This is True only when SQL.X reports at least one row removed; a key that matches
            ' nothing gives False.
            Return SQL.X(SQL.BdItem.Pessoal, "DELETE FROM NotasMensais WHERE PK_NotasMensais = @pk", SQL.Parameter("pk", PK_NotasMensais)) > 0
        End Function

        ''' <summary>Copies the school's notes of one year that are not completed into another year.</summary>
        Public Sub CopiaNotasMensais(IDEscola As Integer, AnoOrigem As Integer, AnoDestino As Integer, Utilizador As String)
            ' Only notes with no Conclusao are copied; they keep their month, type, amount and
            ' Sistema flag but take the target year and the calling user. Nothing checks the
            ' target year, so running the copy twice duplicates the notes.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO NotasMensais (Fk_Escola, Ano, Fk_Pessoal, Nome, Processo, Local, Descricao, Montante, Mes, Conclusao, TipoNota, Sistema, Utilizador) " &
                  "SELECT Fk_Escola, @destino, Fk_Pessoal, Nome, Processo, Local, Descricao, Montante, Mes, Conclusao, TipoNota, Sistema, @user FROM NotasMensais " &
                  "WHERE Fk_Escola = @escola AND Ano = @origem AND Conclusao IS NULL",
                  SQL.Parameter("escola", IDEscola), SQL.Parameter("origem", AnoOrigem), SQL.Parameter("destino", AnoDestino), SQL.Parameter("user", Utilizador))
        End Sub

    End Class

End Namespace
