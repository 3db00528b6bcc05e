' Builds the text payloads that encode a monthly requisition as a chain of tagged segments, and
' turns such a payload into a QR code image. Each builder starts from an empty string and appends
' fixed-order segments: a letter or short tag followed by a padded or formatted value. Money
' values are written with two decimals and a comma separator. GeraStringQrBarCode_Apartir2017
' hands years from 2021 on to GeraStringQrBarCode_Apartir2021, which adds a year-dependent token,
' the caller's Medida, and leaves out zero-valued funds. GeraStringQrBarCode_Apartir2024 repeats
' that layout and appends six totals taken from a DTO, while GeraImagemQrCode renders any finished
' payload as PNG bytes.
Imports System
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports System.Web
Imports System.Web.Mail

Imports ReportingHelper
Imports InovarMais.Core
Imports Nancy
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web

Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs


Imports i9.API

Partial Public Class PE074
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Geração Quadro "

    Private Function GeraStringQrBarCode(ByVal CodigoMisi As String, ByVal Ano As Integer, ByVal Mes As Integer, ByVal NumeroReq As Integer, _
                                        ByVal FF111 As String, ByVal ValorFF111 As Double, _
                                         ByVal FF119 As String, ByVal ValorFF119 As Double, _
                                         ByVal FF121 As String, ByVal ValorFF121 As Double, _
                                         ByVal FF123 As String, ByVal ValorFF123 As Double, _
                                         ByVal FF129 As String, ByVal ValorFF129 As Double, _
                                         ByVal FF153 As String, ByVal ValorFF153 As Double, _
                                         ByVal FF242 As String, ByVal ValorFF242 As Double, _
                                         ByVal FF280 As String, ByVal ValorFF280 As Double, _
                                         ByVal TotalRequesicao As Double) As String

        Dim StringCodigo As String = ""
        ' CodigoMisi goes in unpadded here, unlike the later builders, which zero-pad it to six
        ' characters.
        StringCodigo = StringCodigo & "C" & CodigoMisi
        ' PadLeft(4) pads with spaces, not zeros, so a four-digit year is written unchanged.
        StringCodigo = StringCodigo & "A" & Ano.ToString.PadLeft(4)
        ' Zero-pads to two digits, so month 3 becomes "03". Longer values are not truncated.
        StringCodigo = StringCodigo & "M" & Mes.ToString.PadLeft(2, "0"c)
        StringCodigo = StringCodigo & "N" & NumeroReq.ToString.PadLeft(2, "0"c)
        StringCodigo = StringCodigo & "R1"

        ' Literal tokens, identical in every payload this method produces.
        StringCodigo = StringCodigo & "P013"
        StringCodigo = StringCodigo & "M017"

        ' Each slot writes F, the fund code right-aligned with spaces to three characters, then V
        ' and the value. 1234.5 gives "1234,50"; the "0.00" format has no grouping separators, so
        ' the Replace only swaps a decimal dot for a comma.
        StringCodigo = StringCodigo & "F" & FF111.PadLeft(3) & "V" & ValorFF111.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "F" & FF119.PadLeft(3) & "V" & ValorFF119.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "F" & FF121.PadLeft(3) & "V" & ValorFF121.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "F" & FF123.PadLeft(3) & "V" & ValorFF123.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "F" & FF129.PadLeft(3) & "V" & ValorFF129.ToString("0.00").Replace(".", ",") 'Doenca
        StringCodigo = StringCodigo & "F" & FF153.PadLeft(3) & "V" & ValorFF153.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "F" & FF242.PadLeft(3) & "V" & ValorFF242.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "F" & FF280.PadLeft(3) & "V" & ValorFF280.ToString("0.00").Replace(".", ",")
        ' The total is written as passed and is not checked against the sum of the slot values.
        StringCodigo = StringCodigo & "T" & TotalRequesicao.ToString("0.00").Replace(".", ",")

        Return StringCodigo
    End Function


    ''' <summary>
    ''' Dispatcher and pre-2021 layout. Medida is used only when the call is passed on to the 2021
    ''' builder.
    ''' </summary>
    Private Function GeraStringQrBarCode_Apartir2017(ByVal NifEscola As String, ByVal CodigoMisi As String, ByVal Ano As Integer, _
                                                         ByVal Mes As Integer, ByVal NumReq As Integer, ByVal TotalRequesicao As Double, _
                                                         ByVal TotalGuiasReceita As Double, ByVal TotalNotasReceita As Double, _
                                                         ByVal DcFFValores As Dictionary(Of String, Double), ByVal Medida As String) As String
        ' Any year of 2021 or later is handled entirely by GeraStringQrBarCode_Apartir2021, and
        ' its result is returned unchanged.
        If Ano >= 2021 Then
            Return GeraStringQrBarCode_Apartir2021(NifEscola, CodigoMisi, Ano, Mes, NumReq, TotalRequesicao, TotalGuiasReceita, TotalNotasReceita, DcFFValores, Medida)
        Else
            Dim StringCodigo As String
            ' A month above 12 loses its first digit through string slicing. 13 becomes "3" and
            ' then 3, and 112 becomes 12.
            If Mes > 12 Then Mes = CInt(Mid(Mes, 2, Len(Mes)))
            StringCodigo = ""
            ' The NIF is left-padded with zeros to nine characters. A longer value is kept whole.
            StringCodigo = StringCodigo & "E" & NifEscola.PadLeft(9, "0")
            StringCodigo = StringCodigo & "C" & CodigoMisi.PadLeft(6, "0")
            StringCodigo = StringCodigo & "A" & Ano.ToString.PadLeft(4)
            StringCodigo = StringCodigo & "M" & Mes.ToString.PadLeft(2, "0"c)
            StringCodigo = StringCodigo & "I" & DateTime.Now.ToString("ddHHmmss")
            StringCodigo = StringCodigo & "N" & NumReq.ToString.PadLeft(2, "0"c)
            StringCodigo = StringCodigo & "R1"
            StringCodigo = StringCodigo & "D1"
            StringCodigo = StringCodigo & "P013"
            StringCodigo = StringCodigo & "M017"

            ' This layout counts every entry, zeros included, so the two-digit L value always
            ' equals the number of F/V pairs written below.
            StringCodigo = StringCodigo & "L" & DcFFValores.Count.ToString.PadLeft(2, "0")
            ' Pairs appear in the order the dictionary enumerates its keys.
            For Each FF In DcFFValores.Keys
                StringCodigo = StringCodigo & "F" & FF.PadLeft(3)
                StringCodigo = StringCodigo & "V" & DcFFValores.Item(FF).ToString("0.00").Replace(".", ",")
            Next
            StringCodigo = StringCodigo & "T" & TotalRequesicao.ToString("0.00").Replace(".", ",")
            ' TGR and TNR always follow T, in that order, even when they are zero.
            StringCodigo = StringCodigo & "TGR" & TotalGuiasReceita.ToString("0.00").Replace(".", ",")
            StringCodigo = StringCodigo & "TNR" & TotalNotasReceita.ToString("0.00").Replace(".", ",")

            Return StringCodigo
        End If
    End Function

    ''' <summary>
    ''' Layout for 2021 onward. It matches the 2017 layout up to D1, then adds a period-dependent
    ''' token, Medida, and the zero filter on funds.
    ''' </summary>
    Private Function GeraStringQrBarCode_Apartir2021(ByVal NifEscola As String, ByVal CodigoMisi As String, ByVal Ano As Integer, _
                                                    ByVal Mes As Integer, ByVal NumReq As Integer, ByVal TotalRequesicao As Double, _
                                                    ByVal TotalGuiasReceita As Double, ByVal TotalNotasReceita As Double, _
                                                    ByVal DcFFValores As Dictionary(Of String, Double), ByVal Medida As String) As String
        Dim StringCodigo As String
        If Mes > 12 Then Mes = CInt(Mid(Mes, 2, Len(Mes)))
        StringCodigo = ""
        StringCodigo = StringCodigo & "E" & NifEscola.PadLeft(9, "0")
        StringCodigo = StringCodigo & "C" & CodigoMisi.PadLeft(6, "0")
        StringCodigo = StringCodigo & "A" & Ano.ToString.PadLeft(4)
        StringCodigo = StringCodigo & "M" & Mes.ToString.PadLeft(2, "0"c)
        StringCodigo = StringCodigo & "I" & DateTime.Now.ToString("ddHHmmss")
        StringCodigo = StringCodigo & "N" & NumReq.ToString.PadLeft(2, "0"c)
        StringCodigo = StringCodigo & "R1"
        StringCodigo = StringCodigo & "D1"
        ' Token choice: any year before 2022 gets P014; in 2022 months 1 to 6 get P014 and months
        ' 7 onward get P012; later years get P012. Mes was already normalised above, so month 17
        ' of 2022 becomes 7 and selects P012.
        If Ano < 2022 Then
            StringCodigo = StringCodigo & "P014"
        ElseIf Ano = 2022 Then
            If Mes < 7 Then
                StringCodigo = StringCodigo & "P014"
            Else
                StringCodigo = StringCodigo & "P012"
            End If
        Else
            StringCodigo = StringCodigo & "P012"
        End If
        ' Medida is appended raw, with no tag of its own, so the caller must supply any prefix it
        ' needs.
        StringCodigo = StringCodigo & Medida

        ' Counts only non-zero values, the same filter the loop applies, so the L count equals the
        ' number of F/V pairs. An empty or all-zero dictionary gives "L00" and no pairs.
        StringCodigo = StringCodigo & "L" & DcFFValores.Where(Function(x) x.Value <> 0).Count.ToString.PadLeft(2, "0")
        For Each FF In DcFFValores.Keys
            If DcFFValores(FF) <> 0 Then
                StringCodigo = StringCodigo & "F" & FF.PadLeft(3)
                StringCodigo = StringCodigo & "V" & DcFFValores.Item(FF).ToString("0.00").Replace(".", ",")
            End If
        Next
        StringCodigo = StringCodigo & "T" & TotalRequesicao.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "TGR" & TotalGuiasReceita.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "TNR" & TotalNotasReceita.ToString("0.00").Replace(".", ",")

        Return StringCodigo
    End Function

    ''' <summary>
    ''' Produces the 2021 layout, with the same token rules and zero filter, and then appends the
    ''' deduction totals held in DtoTotaisReqIGEFE.
    ''' </summary>
    Private Function GeraStringQrBarCode_Apartir2024(ByVal NifEscola As String, ByVal CodigoMisi As String, ByVal Ano As Integer, _
                                                    ByVal Mes As Integer, ByVal NumReq As Integer, ByVal TotalRequesicao As Double, _
                                                    ByVal TotalGuiasReceita As Double, ByVal TotalNotasReceita As Double, _
                                                    ByVal DcFFValores As Dictionary(Of String, Double), ByVal Medida As String, _
                                                    ByVal DtoTotaisReqIGEFE As ContabilidadePOCEService.DtoIGEFETotaisReqFundosPessoal) As String
        Dim StringCodigo As String
        If Mes > 12 Then Mes = CInt(Mid(Mes, 2, Len(Mes)))
        StringCodigo = ""
        StringCodigo = StringCodigo & "E" & NifEscola.PadLeft(9, "0")
        StringCodigo = StringCodigo & "C" & CodigoMisi.PadLeft(6, "0")
        StringCodigo = StringCodigo & "A" & Ano.ToString.PadLeft(4)
        StringCodigo = StringCodigo & "M" & Mes.ToString.PadLeft(2, "0"c)
        StringCodigo = StringCodigo & "I" & DateTime.Now.ToString("ddHHmmss")
        StringCodigo = StringCodigo & "N" & NumReq.ToString.PadLeft(2, "0"c)
        StringCodigo = StringCodigo & "R1"
        StringCodigo = StringCodigo & "D1"
        If Ano < 2022 Then
            StringCodigo = StringCodigo & "P014"
        ElseIf Ano = 2022 Then
            If Mes < 7 Then
                StringCodigo = StringCodigo & "P014"
            Else
                StringCodigo = StringCodigo & "P012"
            End If
        Else
            StringCodigo = StringCodigo & "P012"
        End If
        StringCodigo = StringCodigo & Medida

        StringCodigo = StringCodigo & "L" & DcFFValores.Where(Function(x) x.Value <> 0).Count.ToString.PadLeft(2, "0")
        For Each FF In DcFFValores.Keys
            If DcFFValores(FF) <> 0 Then
                StringCodigo = StringCodigo & "F" & FF.PadLeft(3)
                StringCodigo = StringCodigo & "V" & DcFFValores.Item(FF).ToString("0.00").Replace(".", ",")
            End If
        Next
        StringCodigo = StringCodigo & "T" & TotalRequesicao.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "TGR" & TotalGuiasReceita.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "TNR" & TotalNotasReceita.ToString("0.00").Replace(".", ",")

        ' Six three-letter tags follow TNR in this fixed order, each with a two-decimal comma
        ' value. A Nothing DTO raises NullReferenceException here, after the rest of the string
        ' has been built.
        StringCodigo = StringCodigo & "LIQ" & DtoTotaisReqIGEFE._Liquido.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "IRS" & DtoTotaisReqIGEFE._IRS.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "ADS" & DtoTotaisReqIGEFE._ADSE.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "CGA" & DtoTotaisReqIGEFE._CGA.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "SSO" & DtoTotaisReqIGEFE._SS.ToString("0.00").Replace(".", ",")
        StringCodigo = StringCodigo & "ODP" & DtoTotaisReqIGEFE._OutrosDesc.ToString("0.00").Replace(".", ",")

        Return StringCodigo
    End Function

    ''' <summary>
    ''' Renders any payload string as a PNG QR code and returns the encoded bytes.
    ''' </summary>
    Public Function GeraImagemQrCode(ByVal Codigo As String) As Byte()
        Using qrGenerator = New QRCoder.QRCodeGenerator()
            ' Error correction level M; the two False arguments turn off forced UTF-8 encoding and
            ' the UTF-8 byte-order mark.
            Using qrCodeData = qrGenerator.CreateQrCode(Codigo, QRCoder.QRCodeGenerator.ECCLevel.M, False, False)
                Using qrCode = New QRCoder.QRCode(qrCodeData)
                    ' 20 is the pixel size of each QR module, so the image grows with the payload
                    ' length.
                    Using qrCodeImage As Bitmap = qrCode.GetGraphic(20)
                        Using ms As New IO.MemoryStream
                            qrCodeImage.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                            ' ToArray copies the buffer, so the returned bytes stay valid after
                            ' the stream and bitmap are disposed.
                            Return ms.ToArray
                        End Using
                    End Using
                End Using
            End Using
        End Using
    End Function

#End Region

End Class
