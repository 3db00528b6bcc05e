Imports System.IO
Imports InovarMais.Core
Imports ICSharpCode.SharpZipLib.Zip

Namespace Global.InovarServices.Pessoal

    ''' <summary>Transfers of staff records between schools: the record's file, its zip, and the log of what was sent and asked for.</summary>
    Partial Public Class TransferenciaDePessoal

        ''' <summary>A school that can receive a record: its MISI code, name and the address of its staff program.</summary>
        Public Class DtoEscolaDestino
            Public _PK As Integer
            Public _CodigoEscolaMISI As String
            Public _NomeEscolaMISI As String
            Public _EnderecoWebPessoal As String
            Public Sub New(PK As Integer, CodigoEscolaMISI As String, NomeEscolaMISI As String, EnderecoWebPessoal As String)
                _PK = PK : _CodigoEscolaMISI = CodigoEscolaMISI : _NomeEscolaMISI = NomeEscolaMISI : _EnderecoWebPessoal = EnderecoWebPessoal
            End Sub
        End Class

        ''' <summary>Writes the records (key: PK_Pessoal; value: with the documents) and their tables as a DataSet XML file in the temp folder and returns its path.</summary>
        Public Function GeraFicheiro(IDs As Dictionary(Of Integer, Boolean)) As String
            Dim ds As New DataSet("ExpInov")
            For Each kv In IDs
                Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", kv.Key))
                dt.TableName = "Pessoal" : If ds.Tables.Contains("Pessoal") Then ds.Tables("Pessoal").Merge(dt) Else ds.Tables.Add(dt)
                JuntaTabelasProcesso(ds, kv.Key, kv.Value)
            Next
            Dim f = Path.Combine(Path.GetTempPath(), "ExpInov_" & Guid.NewGuid().ToString("N") & ".xml")
            ds.WriteXml(f, XmlWriteMode.WriteSchema)
            Return f
        End Function

        ''' <summary>Zips the file into Pasta\ExpInov.zip (the name the caller deletes) and returns the zip's path.</summary>
        Public Function CompactaFicheiro(Ficheiro As String, Pasta As String) As String
            Dim z = Pasta & "\ExpInov.zip"
            Using zf = ZipFile.Create(z)
                zf.BeginUpdate() : zf.Add(Ficheiro, "ExpInov.xml") : zf.CommitUpdate()
            End Using
            File.Delete(Ficheiro)
            Return z
        End Function

        Public Sub SaveTransferenciaPessoal(Enviado As Boolean, CodMISI As String, NomeEscola As String, FK_Pessoal As Integer, Nome As String, Observacoes As String, Ficheiro As Byte(), LogUser As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO TransferenciasPessoal (Enviado, CodMISI, NomeEscola, FK_Pessoal, Nome, Observacoes, Ficheiro, Data, LogUser, CodMISIOrigem, NomeEscolaOrigem) VALUES (@e, @c, @n, @fk, @nome, @o, @f, NOW(), @l, @co, @no)",
                  SQL.Parameter("e", Enviado), SQL.Parameter("c", CodMISI), SQL.Parameter("n", NomeEscola), SQL.Parameter("fk", FK_Pessoal), SQL.Parameter("nome", Nome), SQL.Parameter("o", Observacoes), SQL.Parameter("f", Ficheiro), SQL.Parameter("l", LogUser),
                  SQL.Parameter("co", Global.Pessoal.UserHelper.EscolaCodigoEscolaMISI), SQL.Parameter("no", Global.Pessoal.UserHelper.EscolaNomeEscola))
        End Sub

        Public Sub SavePedidoTransferenciaProcesso(Enviado As Boolean, CodMISI As String, NomeEscola As String, NIF As String, Texto As String, LogUser As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PedidosTransferenciaPessoal (Enviado, CodMISI, NomeEscola, NIF, Texto, Data, LogUser) VALUES (@e, @c, @n, @nif, @t, NOW(), @l)",
                  SQL.Parameter("e", Enviado), SQL.Parameter("c", CodMISI), SQL.Parameter("n", NomeEscola), SQL.Parameter("nif", NIF), SQL.Parameter("t", Texto), SQL.Parameter("l", LogUser))
        End Sub

        ''' <summary>The text of the last request sent, offered again for the next one.</summary>
        Public Function GetUltimoTextoPedidosTransferenciasPessoal() As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Texto FROM PedidosTransferenciaPessoal WHERE Enviado = 1 ORDER BY PK DESC LIMIT 1", SQL.EmptyParam)
            Return If(dt.Rows.Count = 0, "", If(TryCast(dt.Rows(0)(0), String), ""))
        End Function

    End Class

End Namespace
