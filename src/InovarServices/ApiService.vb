Imports System.Configuration
Imports System.Net
Imports Newtonsoft.Json
Imports Pessoal.WebAPI

Namespace Global.InovarServices

    ''' <summary>Calls to the other schools running this program: the school directory and the staff transfer end points, at the address the setting EscolasTransferenciaUrl names.</summary>
    Public Class ApiService

        Private Shared Function Post(Of T)(Url As String, Dados As Object) As T
            Using wc As New WebClient With {.Encoding = Text.Encoding.UTF8}
                wc.Headers(HttpRequestHeader.ContentType) = "application/json"
                Return JsonConvert.DeserializeObject(Of T)(wc.UploadString(Url, JsonConvert.SerializeObject(Dados)))
            End Using
        End Function

        ''' <summary>The schools running the staff program whose MISI code or name matches.</summary>
        Public Shared Function GetEscolasParaTransferencia(CodMISI As String, Nome As String) As Tuple(Of Boolean, ResultEscolaTransf)
            Try
                Dim r = Post(Of ResultEscolaTransf)(ConfigurationManager.AppSettings("EscolasTransferenciaUrl") & "escolas", New SearchInfoEscolaTransf With {.codMISI = CodMISI, .schoolName = Nome, .apps = New List(Of Apps) From {Apps.Pessoal}})
                If r.Data Is Nothing Then r.Data = New List(Of ResultEscolaTransf.SchoolData)
                Return Tuple.Create(True, r)
            Catch ex As Exception
                Return Tuple.Create(False, New ResultEscolaTransf With {.Message = ex.Message, .Data = New List(Of ResultEscolaTransf.SchoolData)})
            End Try
        End Function

        ''' <summary>Sends a staff record (zip) to the school's staff program.</summary>
        Public Shared Function EnviarProcesso(Url As String, CodMISI As String, Escola As String, Funcionario As String, Observacoes As String, Dados As Byte()) As Tuple(Of Boolean, String)
            Return Envia(Url.TrimEnd("/"c) & "/pessoal/transferencia", New ProcessTransfData With {.CodMISI = CodMISI, .SchoolName = Escola, .Funcionario = Funcionario, .Observacaoes = Observacoes, .Dados = Dados})
        End Function

        ''' <summary>Asks the school's staff program for the record of the staff member with this NIF.</summary>
        Public Shared Function PedirProcesso(Url As String, CodMISI As String, Escola As String, NIF As String, Texto As String) As Tuple(Of Boolean, String)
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
