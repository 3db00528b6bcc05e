Imports System.IO
Imports InovarMais.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class TransferenciaDePessoal

        ''' <summary>A person's record as read from a transfer file: its Pessoal row, and each of its rows as row XML by table.</summary>
        Public Class RegistoPessoal
            ''' <summary>
            ''' Dados is the person's Pessoal row as read from the file; GuardaFicheiro copies its
            ''' columns and reads its identity fields. The holders below start empty, so they are
            ''' never Nothing.
            ''' </summary>
            Public Property Dados As DataRow
            Public Property Pessoal As New ObjPessoal
            Public Property PessoalEscalo As New ObjEscaloes
            Public Property TabelaEscaloes As New ObjEscaloes
            Public Property PessoalDesconto As New ObjDescontos
            Public Property PessoalDescendente As New ObjDescendentes
            Public Property PessoalSubsidioFamiliar As New ObjSubFamiliar
            Public Property PessoalAccaoFormacao As New ObjAccoesFormacao
            Public Property PessoalHabilitaco As New ObjHabilitacoes
            Public Property PessoalEstagio As New ObjEstagios
            Public Property PessoalAvalDesempenho As New ObjAvalDesempenho
            Public Property PessoalAulasObservadas As New ObjAulasObservadas
            Public Property Tempo As New ObjTempoServico

            Public Class ObjPessoal
                Public Property PessoalXML As String = ""
                Public Property PessoalDocumentosXML As New List(Of String)
            End Class
            Public Class ObjEscaloes
                Public Property EscalaoXML As New List(Of String)
            End Class
            Public Class ObjDescontos
                Public Property DescontoXML As New List(Of String)
            End Class
            Public Class ObjDescendentes
                Public Property DescendentesXML As New List(Of String)
            End Class
            Public Class ObjSubFamiliar
                Public Property SubFamiliarXML As New List(Of String)
            End Class
            Public Class ObjAccoesFormacao
                Public Property AccaoFormacaoXML As New List(Of String)
            End Class
            Public Class ObjHabilitacoes
                Public Property HabilXML As New List(Of String)
            End Class
            Public Class ObjEstagios
                Public Property EstagioXML As New List(Of String)
            End Class
            Public Class ObjAvalDesempenho
                Public Property AvalDesempenhoXML As New List(Of String)
                ''' <summary>
                ''' Performance evaluation keeps a second list of row XML alongside the first.
                ''' </summary>
                Public Property AvalDesempenhoMobilEscXML As New List(Of String)
            End Class
            Public Class ObjAulasObservadas
                Public Property AulasObservadasXML As New List(Of String)
            End Class
            Public Class ObjTempoServico
                ''' <summary>
                ''' Unlike the other holders, service time is kept as typed objects, not XML
                ''' strings.
                ''' </summary>
                Public Property TServico As New List(Of ObjPessoalTempoServico)
            End Class
        End Class

        ''' <summary>Extracts the transfer zip into the destination folder and lists the people of its record file.</summary>
        Public Function DescompactaFicheiro(Ficheiro As String, PastaDestino As String) As List(Of DTOListaPessoalImportacaoInovar)
            ' Only the folder is created here. The archive entries are read straight into memory,
            ' and nothing is written to the folder.
            Directory.CreateDirectory(PastaDestino)
            Dim ds As New DataSet
            Using zf As New ZipFile(Ficheiro)
                For Each entrada As ZipEntry In zf
                    ' Every file entry is read as XML with its inline schema into the same
                    ' DataSet, so the rows of all entries build up there. Directory entries are
                    ' skipped.
                    If entrada.IsFile Then ds.ReadXml(zf.GetInputStream(entrada), XmlReadMode.ReadSchema)
                Next
            End Using
            Dim L As New List(Of DTOListaPessoalImportacaoInovar)
            ' An archive with no Pessoal table gives an empty list instead of failing.
            If Not ds.Tables.Contains("Pessoal") Then Return L
            For Each r As DataRow In ds.Tables("Pessoal").Rows
                ' Campo turns missing columns and nulls into "". LeRegisto receives the whole
                ' DataSet, so it can reach the person's rows in the other tables.
                L.Add(New DTOListaPessoalImportacaoInovar With {._DocIdentificacao = Campo(r, "NumeroIdentificacao"), ._Nome = Campo(r, "Nome"), ._Docente = Campo(r, "Docente"),
                      ._ImportarRegisto = LeRegisto(ds, r)})
            Next
            Return L
        End Function

        ''' <summary>
        ''' Adds each record as a new process (next free process number) unless someone with that identity document
        ''' already exists; returns one line of result per person.
        ''' </summary>
        Public Function GuardaFicheiro(L As List(Of RegistoPessoal), PKPedido As Integer, LogUser As String, PKPessoalAtual As Integer, Novo As Boolean) As List(Of String)
            Dim res As New List(Of String)
            ' LIMIT 0 returns only the table's columns. Their names let the insert copy just the
            ' columns that the target Pessoal table actually has.
            Dim colunas = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Pessoal LIMIT 0", SQL.EmptyParam).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList
            For Each reg In L
                Dim r = reg.Dados, doc = Campo(r, "NumeroIdentificacao"), nome = Campo(r, "Nome")
                ' Duplicates are found by identity document. An empty document skips the check and
                ' is always inserted. A later record in the same list with the same document
                ' counts as existing, since the first one is already inserted.
                If doc <> "" AndAlso SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM Pessoal WHERE NumeroIdentificacao = @d", SQL.Parameter("d", doc)).Rows.Count > 0 Then
                    res.Add(nome & ": já existe (documento " & doc & ")") : Continue For
                End If
                ' The source key and process number are never copied. Names must match exactly,
                ' because List.Contains compares strings as they are.
                Dim cols = r.Table.Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName <> "PK_Pessoal" AndAlso c.ColumnName <> "Numproc" AndAlso colunas.Contains(c.ColumnName)).ToList
                ' Parameters are named by position (p0, p1, …) in the same order as cols, so names
                ' and values stay aligned.
                Dim ps = cols.Select(Function(c, i) SQL.Parameter("p" & i, r(c))).ToList
                ps.Add(SQL.Parameter("n", 0))
                ' The new process number comes from the same INSERT … SELECT as the highest
                ' existing one plus 1: with 1200 as the highest, the record gets 1201, and with an
                ' empty table it gets 1. Column names are quoted with backticks.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc" & String.Concat(cols.Select(Function(c) ", `" & c.ColumnName & "`")) & ") SELECT COALESCE(MAX(Numproc), 0) + 1" &
                      String.Concat(cols.Select(Function(c, i) ", @p" & i)) & " FROM Pessoal", ps.ToArray)
                res.Add(nome & ": importado(a)")
            Next
            Return res
        End Function

        ''' <summary>
        ''' Returns "" when the column is absent or holds a null; otherwise returns the value
        ''' converted to text.
        ''' </summary>
        Private Shared Function Campo(r As DataRow, Nome As String) As String
            Return If(r.Table.Columns.Contains(Nome) AndAlso Not IsDBNull(r(Nome)), CStr(r(Nome)), "")
        End Function

    End Class

End Namespace
