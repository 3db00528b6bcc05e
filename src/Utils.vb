Imports System.Globalization
Imports System.IO
Imports System.Web

''' <summary>
''' The program's shared screen helpers: message boxes, text-box validators, number and date text
''' in the Portuguese forms the screens and reports use, the site's folders and PDF merging.
''' </summary>
Public Class Utils

    Private Shared ReadOnly NomesMeses As String() = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho",
        "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}

    Private Shared ReadOnly NomesDiasSemana As String() = {"Domingo", "Segunda-feira", "Terça-feira", "Quarta-feira",
        "Quinta-feira", "Sexta-feira", "Sábado"}

    ''' <summary>The day-first forms in which dates are typed and stored as text.</summary>
    Private Shared ReadOnly FormatosData As String() = {"dd-MM-yyyy", "d-M-yyyy", "dd/MM/yyyy", "d/M/yyyy",
        "dd-MM-yyyy HH:mm:ss", "dd/MM/yyyy HH:mm:ss", "dd-MM-yyyy H:mm:ss", "dd/MM/yyyy H:mm:ss", "yyyy-MM-dd",
        "yyyy-MM-dd HH:mm:ss", "yyyy-MM-ddTHH:mm:ss"}

#Region "Mensagens"

    ''' <summary>Shows an OK box; it returns at once, as every dialog of the program does.</summary>
    Public Shared Sub MostraMessageBox(ByVal Titulo As String, ByVal Conteudo As String)
        Dim Msg As New MyOKMessageBox With {.TituloMensagem = Titulo, .ConteudoMensagem = Conteudo}
        Msg.ShowDialog()
    End Sub

    ''' <summary>Shows a long report (errors gathered by a task, results of an export) in a larger box.</summary>
    Public Shared Sub OpenPopupErrosProgressBar(ByVal Texto As String, Optional ByVal Titulo As String = "ERROS")
        Dim Msg As New MyOKMessageBox With {.TituloMensagem = Titulo, .ConteudoMensagem = Texto}
        Msg.Size = New Size(700, 500)
        Msg.ShowDialog()
    End Sub

#End Region

#Region "Validadores das caixas de texto"

    ''' <summary>Digits only (or nothing).</summary>
    Public Shared Function PositiveInteger() As Gizmox.WebGUI.Forms.TextBoxValidation
        Return New Gizmox.WebGUI.Forms.TextBoxValidation("PositiveInteger", "^[0-9]*$", "Valor inválido")
    End Function

    ''' <summary>
    ''' A signed decimal: comma or point as decimal mark, and points or spaces between thousands
    ''' ("-1.234,56", "1234.5", "12"), or nothing.
    ''' </summary>
    Public Shared Function PositiveAndNegativeDecimal_V2() As Gizmox.WebGUI.Forms.TextBoxValidation
        Return New Gizmox.WebGUI.Forms.TextBoxValidation("PositiveAndNegativeDecimal_V2",
            "^-?([0-9]{1,3}([. ][0-9]{3})+|[0-9]*)([.,][0-9]+)?$", "Valor inválido")
    End Function

    ''' <summary>
    ''' A text field made ready to save: trimmed, and for a numeric field, "0" when it is empty
    ''' or not a number.
    ''' </summary>
    Public Shared Function VerificaCamposTextoNormal(ByVal Texto As String, ByVal Numerico As Boolean) As String
        Dim Resultado As String = Trim(Texto)
        If Numerico AndAlso Not IsNumeric(Resultado) Then Return "0"
        Return Resultado
    End Function

    ''' <summary>
    ''' True when the box holds a day-first date. Otherwise, when asked, tells the user which
    ''' field is wrong, and gives False.
    ''' </summary>
    Public Shared Function ValidaDatasCaixas(ByVal NomeCampo As String, ByVal Caixa As System.Windows.Forms.Control,
                                             ByVal MostraMensagem As Boolean) As Boolean
        Dim Data As Date
        If TentaConverterData(Caixa.Text, Data) Then Return True
        If MostraMensagem Then MostraMessageBox("Validação de Campos", NomeCampo & " inválida.")
        Return False
    End Function

    ''' <summary>True when the day lies within the period, both ends included.</summary>
    Public Shared Function VerificaDatasValidasAnoLectivo(ByVal Data As Date, ByVal Inicio As Date, ByVal Fim As Date) As Boolean
        Return Data.Date >= Inicio.Date AndAlso Data.Date <= Fim.Date
    End Function

    ''' <summary>True when a file of Tamanho bytes is over MaximoMB megabytes.</summary>
    Public Shared Function CheckFicheiroUltrapassaTamanhoMaximo(ByVal MaximoMB As Integer, ByVal Tamanho As Long) As Boolean
        Return Tamanho > CLng(MaximoMB) * 1024 * 1024
    End Function

#End Region

#Region "Números e textos"

    ''' <summary>A number with two decimals in the current culture (1520.4 gives "1520,40" in Portuguese).</summary>
    Public Shared Function FormatarTexto2CasaDecimais(ByVal Valor As Object) As String
        Return CDbl(Valor).ToString("0.00", CultureInfo.CurrentCulture)
    End Function

    ''' <summary>A decimal typed or stored with a point or a comma ("12.5", "12,5") as a number.</summary>
    Public Shared Function CDoublePontosParaVirgula(ByVal Valor As Object) As Double
        Dim Virgula As New NumberFormatInfo With {.NumberDecimalSeparator = ",", .NumberGroupSeparator = ""}
        Return Double.Parse(Trim(CStr(Valor)).Replace(".", ","), NumberStyles.Float, Virgula)
    End Function

    ''' <summary>The value as an integer, or PorDefeito when it is empty or not a number.</summary>
    Public Shared Function CInteger(ByVal Valor As Object, Optional ByVal PorDefeito As Integer = 0) As Integer
        If Valor Is Nothing OrElse IsDBNull(Valor) OrElse Not IsNumeric(Valor) Then Return PorDefeito
        Return CInt(Valor)
    End Function

    ''' <summary>
    ''' A value made ready to sit inside a single-quoted report formula literal: empty for no
    ''' value, each single quote doubled.
    ''' </summary>
    Public Shared Function FazTexto(ByVal Texto As Object) As String
        If Texto Is Nothing OrElse IsDBNull(Texto) Then Return ""
        Return CStr(Texto).Replace("'", "''")
    End Function

    ''' <summary>The month's name ("Março"), or its first three letters ("Mar") when abbreviated.</summary>
    Public Shared Function DaNomeMes(ByVal Mes As Integer, Optional ByVal Abreviado As Boolean = False) As String
        Dim Nome As String = NomesMeses(Mes - 1)
        Return If(Abreviado, Nome.Substring(0, 3), Nome)
    End Function

    ''' <summary>The weekday's name ("Segunda-feira"), or its first three letters ("Seg") when abbreviated.</summary>
    Public Shared Function DaDiaSemana(ByVal Data As Date, Optional ByVal Abreviado As Boolean = False) As String
        Dim Nome As String = NomesDiasSemana(Data.DayOfWeek)
        Return If(Abreviado, Nome.Substring(0, 3), Nome)
    End Function

    ''' <summary>A date written out, e.g. "14 de dezembro de 2026", led by the weekday when asked.</summary>
    Public Shared Function ConstroiDataExtenso(ByVal Data As Date, ByVal ComDiaSemana As Boolean) As String
        Dim Texto As String = Data.Day & " de " & DaNomeMes(Data.Month).ToLower() & " de " & Data.Year
        If ComDiaSemana Then Texto = DaDiaSemana(Data).ToLower() & ", " & Texto
        Return Texto
    End Function

    ''' <summary>"Major.Minor" (1.2), or the two numbers run together when no point is asked for.</summary>
    Public Shared Function ConstroiVersaoDoPrograma(ByVal Major As Integer, ByVal Minor As Integer, ByVal ComPonto As Boolean) As String
        Return Major & If(ComPonto, ".", "") & Minor
    End Function

    ''' <summary>
    ''' The executive body's name for the holder's gender. The name is stored with its feminine
    ''' ending in brackets or after a slash ("Diretor(a)", "Diretor/Diretora"); a plain name is the
    ''' same for both.
    ''' </summary>
    Public Shared Function GetNomeOrgaoGestaoMas_Fem(ByVal Feminino As Boolean, ByVal Nome As String) As String
        Nome = Trim(Nome)
        Dim Barra As Integer = Nome.IndexOf("/"c)
        If Barra >= 0 Then Return Trim(If(Feminino, Nome.Substring(Barra + 1), Nome.Substring(0, Barra)))
        Dim Parentese As Integer = Nome.IndexOf("("c)
        If Parentese > 0 AndAlso Nome.EndsWith(")") Then
            Dim Raiz As String = Nome.Substring(0, Parentese)
            Return If(Feminino, Raiz & Nome.Substring(Parentese + 1, Nome.Length - Parentese - 2), Raiz)
        End If
        Return Nome
    End Function

#End Region

#Region "Datas"

    ''' <summary>A day-first date ("31-08-2024"), whatever the current culture; a Date passes as it is.</summary>
    Public Shared Function CDateMinha(ByVal Data As Object) As Date
        If TypeOf Data Is Date Then Return CDate(Data)
        Dim Resultado As Date
        If TentaConverterData(CStr(Data), Resultado) Then Return Resultado
        Throw New InvalidCastException("Data inválida: '" & CStr(Data) & "'")
    End Function

    ''' <summary>The date day first, as the date boxes show it: "31-08-2024".</summary>
    Public Shared Function CDateddMMyyyy(ByVal Data As Date) As String
        Return Data.ToString("dd-MM-yyyy", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function TentaConverterData(ByVal Texto As String, ByRef Data As Date) As Boolean
        Return Date.TryParseExact(Trim(Texto), FormatosData, CultureInfo.InvariantCulture, DateTimeStyles.None, Data)
    End Function

#End Region

#Region "Utilizador"

    ''' <summary>The signed-in user's name, and the caller's address when given: "nome (127.0.0.1)".</summary>
    Public Shared Function ConstroiNomeUtilizadorParaLOGS(Optional ByVal IP As String = "") As String
        Dim Nome As String = CStr(HttpContext.Current.Session("MyUserName"))
        If Trim(IP) = "" Then Return Nome
        Return Nome & " (" & IP & ")"
    End Function

    ''' <summary>Who changed salary data, as the salary history records it; given the session's LogUtilizadorIP, which already names both, that as it is.</summary>
    Public Shared Function ConstroiNomeUtilizadorMexeuVencimentos(ByVal IP As String) As String
        If IP = UserHelper.LogUtilizadorIP AndAlso IP <> "" Then Return IP
        Return ConstroiNomeUtilizadorParaLOGS(IP)
    End Function

#End Region

#Region "Ficheiros"

    ''' <summary>The program's own folder, where the site's files live (Manuais, *_Util, ...), ending in a separator.</summary>
    Public Shared Function GetPhysicalWebPath(Optional ByVal Controlo As Object = Nothing) As String
        Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
    End Function

    ''' <summary>The folder for files being put together before a download, created when missing.</summary>
    Public Shared Function GetPhysicalWebPathPastaTemporaria(ByVal Controlo As Object, Optional ByVal Tentativa As Integer = 0) As String
        Dim Pasta As String = Path.Combine(GetPhysicalWebPath(Controlo), "PastaTemporaria")
        VerificaExisteDirectoriaECria(Pasta)
        Return Pasta
    End Function

    Public Shared Sub VerificaExisteDirectoriaECria(ByVal Caminho As String)
        If Not Directory.Exists(Caminho) Then Directory.CreateDirectory(Caminho)
    End Sub

    ''' <summary>The address the program is reached at, e.g. "http://127.0.0.1/".</summary>
    Public Shared Function GetBaseURL() As String
        Dim Pedido As HttpRequest = HttpContext.Current.Request
        Return Pedido.Url.GetLeftPart(UriPartial.Authority) & Pedido.ApplicationPath.TrimEnd("/"c) & "/"
    End Function

    ''' <summary>
    ''' The path of the update-error report left for this version (Erros_Actualizacao_1_2.pdf for
    ''' 1.2) in the program's folder, or "" when there is none.
    ''' </summary>
    Public Shared Function VerificaHouveErrosActualizacao_InovarPessoal() As String
        Dim Versao As String = ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True)
        Dim Ficheiro As String = Path.Combine(GetPhysicalWebPath(), "Erros_Actualizacao_" & Replace(Versao, ".", "_") & ".pdf")
        Return If(File.Exists(Ficheiro), Ficheiro, "")
    End Function

    ''' <summary>All pages of the PDFs, in order, in one PDF, ready to download or return as the file's bytes.</summary>
    Public Shared Function JuntarVariosPDFsNumSo(ByVal Controlo As Object, ByVal PDFs As List(Of Stream)) As Byte()
        Using Documento As New PdfSharp.Pdf.PdfDocument()
            For Each PDF As Stream In PDFs
                If PDF.CanSeek Then PDF.Position = 0
                Using Origem As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(PDF, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                    For Each Pagina As PdfSharp.Pdf.PdfPage In Origem.Pages
                        Documento.AddPage(Pagina)
                    Next
                End Using
            Next
            Dim Resultado As New MemoryStream()
            Documento.Save(Resultado, False)
            Return Resultado.ToArray()
        End Using
    End Function

#End Region

End Class
