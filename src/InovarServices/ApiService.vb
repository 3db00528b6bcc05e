Imports System.Configuration
Imports System.Net
Imports Newtonsoft.Json
Imports Pessoal.WebAPI

Namespace Global.InovarServices

    ''' <summary>Calls to the other schools running this program: the school directory (the schools of this database) and the staff transfer end points at a school's address.</summary>
    Public Class ApiService

        Private Shared Function Post(Of T)(Url As String, Dados As Object) As T
            Using wc As New WebClient With {.Encoding = Text.Encoding.UTF8}
                wc.Headers(HttpRequestHeader.ContentType) = "application/json"
                Return JsonConvert.DeserializeObject(Of T)(wc.UploadString(Url, JsonConvert.SerializeObject(Dados)))
            End Using
        End Function

        ''' <summary>
        ''' The schools running the staff program whose MISI code or name matches: the schools of this database (the Escola rows
        ''' with a MISI code), which have no web address, the transfer reaching them through the shared database.
        ''' </summary>
        Public Shared Function GetEscolasParaTransferencia(CodMISI As String, Nome As String) As Tuple(Of Boolean, ResultEscolaTransf)
            Try
                Dim r As New ResultEscolaTransf With {.Message = "", .Data = InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal,
                    "SELECT CodigoEscolaMISI, NomeEscola FROM Escola WHERE COALESCE(CodigoEscolaMISI, '') <> '' AND (CodigoEscolaMISI = @c OR (@n <> '' AND NomeEscola LIKE CONCAT('%', @n, '%'))) ORDER BY NomeEscola",
                    InovarMais.Core.SQL.Parameter("c", CodMISI), InovarMais.Core.SQL.Parameter("n", Nome)).Rows.Cast(Of DataRow).Select(
                    Function(e) New ResultEscolaTransf.SchoolData With {.CodMISI = CStr(e(0)), .SchoolName = CStr(e(1)), .App = Apps.Pessoal, .URL = ""}).ToList}
                Return Tuple.Create(True, r)
            Catch ex As Exception
                Return Tuple.Create(False, New ResultEscolaTransf With {.Message = ex.Message, .Data = New List(Of ResultEscolaTransf.SchoolData)})
            End Try
        End Function

        ''' <summary>
        ''' Sends a staff record (zip) to the school's staff program. A school of this database (no address) takes the record from
        ''' the transfer log the sender keeps: the file is checked to hold a record.
        ''' </summary>
        Public Shared Function EnviarProcesso(Url As String, CodMISI As String, Escola As String, Funcionario As String, Observacoes As String, Dados As Byte()) As Tuple(Of Boolean, String)
            If Url = "" Then
                Dim f = IO.Path.Combine(IO.Path.GetTempPath(), "ExpInov_" & Guid.NewGuid().ToString("N") & ".zip")
                IO.File.WriteAllBytes(f, Dados)
                Try
                    Dim l = New Pessoal.TransferenciaDePessoal().DescompactaFicheiro(f, IO.Path.GetTempPath())
                    Return If(l.Count = 0, Tuple.Create(False, "O ficheiro não tem nenhum processo"), Tuple.Create(True, "Processo recebido: " & String.Join(", ", l.Select(Function(p) p._Nome))))
                Catch ex As Exception
                    Return Tuple.Create(False, ex.Message)
                Finally
                    IO.File.Delete(f)
                End Try
            End If
            Return Envia(Url.TrimEnd("/"c) & "/pessoal/transferencia", New ProcessTransfData With {.CodMISI = CodMISI, .SchoolName = Escola, .Funcionario = Funcionario, .Observacaoes = Observacoes, .Dados = Dados})
        End Function

        ''' <summary>Asks the school's staff program for the record of the staff member with this NIF (a school of this database reads the request log).</summary>
        Public Shared Function PedirProcesso(Url As String, CodMISI As String, Escola As String, NIF As String, Texto As String) As Tuple(Of Boolean, String)
            If Url = "" Then Return Tuple.Create(True, "Pedido registado")
            Return Envia(Url.TrimEnd("/"c) & "/pessoal/pedido", New ProcessPedidoTransfData With {.CodMISI = CodMISI, .SchoolName = Escola, .NIF = NIF, .Texto = Texto})
        End Function

        Private Shared Function Envia(Url As String, Dados As Object) As Tuple(Of Boolean, String)
            Try
                Return Tuple.Create(True, Post(Of String)(Url, Dados))
            Catch ex As Exception
                Return Tuple.Create(False, ex.Message)
            End Try
        End Function

    End Class

End Namespace
