' Builds and downloads the printed funds-requisition map for one school, month and funding source
' (FF), for years before 2025; from 2025 on, the work is passed to ImprimeMapa_2025. The amount is
' written out in words, and a dictionary of funding-source prefixes and amounts is built. Both
' feed a QR string, and the QR image is placed in a one-row table shared by the first report
' pages. Crystal Reports pages are then exported to PDF streams in order: face 1, then face 2 and
' an optional continuation page when EscondeDadosMapa1 is set, then face 3 with observations and
' staff counts. The streams are merged into one PDF, sent to the user and then disposed.
Imports System.Web
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions.Data
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarDal.Pessoal
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web.HttpServerUtility

Partial Public Class PE074

    Inherits UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' EscondeDadosMapa1 decides the layout. When False, face 1 carries the totals and payment
    ''' block, and only two pages result. When True, face 1 shows "A Transportar", and the totals
    ''' move to face 2 and, if DT3 has rows, to a continuation page. DTPessoal must have at least
    ''' two rows of four integer-convertible columns.
    ''' </summary>
    Private Sub ImprimeMapa_2023(Ano As Integer, Mes As String, NumMes As Integer, FF As Integer, NumeroRequisicao As Integer, Observacoes As String, TotalRequisicao As Double, Total190 As Double, Total191 As Double, Total192 As Double, Total197 As Double, Total198 As Double, Total199 As Double, Total957 As Double, Total519 As Double, TTotal As Double, EscondeDadosMapa1 As Boolean, DT As DataTable, DT2 As DataTable, DT3 As DataTable, DTPessoal As DataTable)
        ' Years 2025 and later are handled entirely by ImprimeMapa_2025, so the rest of this
        ' method only runs for earlier years.
        If Ano >= 2025 Then
            ImprimeMapa_2025(Ano, Mes, NumMes, FF, NumeroRequisicao, Observacoes, TotalRequisicao, Total190, Total191, Total192, Total197, Total198, Total199, Total957, Total519, TTotal, EscondeDadosMapa1, DT, DT2, DT3, DTPessoal)
            Exit Sub
        End If

        Dim UTIL As New InovarServices.GLOBAL_.UtilService
        ' Each stream stays Nothing unless its page is exported, and the merge step adds only
        ' non-Nothing streams. Absent pages therefore drop out of the final PDF.
        Dim RptDS As System.IO.Stream = Nothing
        Dim RptDS1 As System.IO.Stream = Nothing
        Dim RptDS2 As System.IO.Stream = Nothing
        Dim RptDS4 As System.IO.Stream = Nothing

        Dim listCrystals As New List(Of Stream)

        Dim Totais As ContabilidadePOCEService.DtoIGEFETotaisReqFundosPessoal
        Dim s = New ContabilidadePOCEService
        ' Totais supplies the IRS, ADSE, CGA, SS, other-deduction and net amounts printed in the
        ' payment block, and for 2024+ it is also passed to the QR string builder.
        Totais = s.GetTotaisLiqDesc_ReqFundos_Pessoal_IGEFE(Ano, NumMes, FF)    'Para gerar o QRCode para o Mapa de Vencimento deve ser considerado o FF nas 4 primeiras casas não é o total da requisição nem o Total de Fundos (que é das notas de receita)
        ' The total is rounded to two places and split on the current decimal separator. For
        ' example, 1234.5 becomes "1234,5" with a comma separator, giving Fatias {"1234", "5"},
        ' while 1234 gives a single slice.
        Dim sep As String = UtilService.DaCaracterSeparadorDecimal
        Dim Fatias() As String = Split(UtilService.Arredonda(TotalRequisicao, 2), sep)
        Dim Numero As Integer
        Dim Quantia As String
        ' With a single slice there are no cents, so only the euro part is written out.
        If UBound(Fatias) = 0 Then
            ' The integer part is converted implicitly from text, so it must fit in an Integer.
            Numero = Fatias(0)
            ' The " e Zero" fragment is removed from the words produced for the number before
            ' "euros" is appended.
            Quantia = Replace(UTIL.PorExtenso2(Numero), " e Zero", "") & " euros"
        Else
            Numero = Fatias(0)
            Dim Decimais As String = Fatias(1)
            ' A single decimal digit is padded so that 1234.5 reads as fifty cents, not five.
            ' Decimais becomes "50", and the text reads 1234 in words, then "euros e", fifty in
            ' words, and "cêntimos".
            If Len(Decimais) = 1 Then
                Decimais = Fatias(1) & "0"
            End If
            Quantia = Replace(UTIL.PorExtenso2(Numero), " e Zero", "") & " euros e " & UTIL.PorExtenso2(Decimais) & " cêntimos "
        End If

        '======== Dictionary para o Código QRBarCode ========
        Dim RR As Double = If(FF = FFService.GetFF_111(Ano, ""), TotalRequisicao, 0)
        ' Only RR, R2 and R4 can take the requisition total, each when FF equals that year's code
        ' for its source; EC, SI, FO and BR stay at zero.
        Dim EC As Double = 0.0
        Dim SI As Double = 0.0
        Dim R2 As Double = If(FF = FFService.GetFF_123(Ano, NumMes, ""), TotalRequisicao, 0)
        Dim FO As Double = 0.0
        Dim BR As Double = 0.0
        ' R4 holds the total when FF equals the GetFF242 code for the year.
        Dim R4 As Double = If(FF = UtilVencimentosService.GetFF242(Ano), TotalRequisicao, 0)
        Dim TR As String = ""

        ' Keys are the first three characters of each funding-source code and values are the
        ' amounts to encode. Whichever entry FF matches carries TotalRequisicao, and the rest
        ' carry zero.
        Dim dic As New Dictionary(Of String, Double)
        ' Dictionary.Add throws on a duplicate key, so the prefixes added here must differ from
        ' one another for the given year.
        dic.Add(Strings.Left(FFService.GetFF_111(Ano, ""), 3), RR)
        dic.Add(Strings.Left(FFService.GetFF_113(Ano, ""), 3), 0)
        dic.Add(Strings.Left(FFService.GetFF_119(Ano, ""), 3), EC)
        dic.Add(Strings.Left(FFService.GetFF_121(Ano, ""), 3), SI)
        ' The FF_123 prefix can coincide with one already added, so its amount is summed into the
        ' existing entry instead of being added, which would throw.
        If dic.ContainsKey(Strings.Left(FFService.GetFF_123(Ano, NumMes, ""), 3)) Then
            dic(Strings.Left(FFService.GetFF_123(Ano, NumMes, ""), 3)) += R2
        Else
            dic.Add(Strings.Left(FFService.GetFF_123(Ano, NumMes, ""), 3), R2)
        End If

        ' The remaining sources go through CheckValoresParaQRCode with their prefix and amount;
        ' among them only R4 can be non-zero.
        CheckValoresParaQRCode(dic, Strings.Left(FFService.GetFF_129(Ano, ""), 3), FO)  'Cooperativismo
        CheckValoresParaQRCode(dic, Strings.Left(FFService.GetFF_153(Ano, ""), 3), BR)  'SOLIDARIEDADE
        CheckValoresParaQRCode(dic, Strings.Left(FFService.GetFF_243(Ano, ""), 3), R4)  'Fundos Europeus CO2
        CheckValoresParaQRCode(dic, Strings.Left(FFService.GetFF_282(Ano, ""), 3), 0.0)  'Subsídio de seguro
        CheckValoresParaQRCode(dic, Strings.Left(FFService.GetFF_288(Ano, ""), 3), 0.0)  'Projeto GPS
        '==============================================

        Dim NotasD As Decimal = New ContabilidadeService().GetTotalNotasReceita(UserHelper.IDDaEscola, Ano, NumeroRequisicao, FF)
        ' The series code defaults to "M017". It becomes "M096" only when R2 received the total
        ' and the FF_123 code for the month ends in "096".
        Dim SN As String = "M017"
        If R2 > 0 AndAlso Strings.Right(FFService.GetFF_123(Ano, NumMes, ""), 3) = "096" Then SN = "M096"
        Dim RF As New RequisicaoFundosService

        '======== String para o Código QRBarCode ========
        If Ano >= 2024 Then
            ' From 2024 the QR string uses the newer format, which also takes Totais; earlier
            ' years use the 2017 format without it. Both receive the school NIF and MISI code,
            ' period, requisition number, totals, revenue notes, dictionary and series code.
            TR = GeraStringQrBarCode_Apartir2024(UserHelper.EscolaNIFEscola, UserHelper.EscolaCodigoEscolaMISI, Ano, NumMes, NumeroRequisicao, TotalRequisicao, 0.0, NotasD, dic, SN, Totais)
        Else
            TR = GeraStringQrBarCode_Apartir2017(UserHelper.EscolaNIFEscola, UserHelper.EscolaCodigoEscolaMISI, Ano, NumMes, NumeroRequisicao, TotalRequisicao, 0.0, NotasD, dic, SN)
        End If
        '===============================================

        Dim Img1 As Byte() = GeraImagemQrCode(TR)

        'creating datatables
        Dim dtqr As New DataTable
        ' The QR image bytes go into a one-column, one-row table, which is bound as table 1 of the
        ' face 1 and face 2 reports.
        dtqr.Columns.Add("Imagem_1", GetType(Byte()))
        dtqr.Rows.Add(Img1)
        dtqr.AcceptChanges()

        ' The program label printed in the report header.
        Dim ProgramaSTR As String = "PROGRAMA 012"
        If Ano >= 2025 Then ProgramaSTR = "PROGRAMA 09"

        ' The chapter and division normally come from the school's organic classification. For FF
        ' 486096 or 311096 they are replaced by the fixed values below.
        Dim Pcap As String = UserHelper.EscolaClassifOrg_CAP
        Dim Pdiv As String = UserHelper.EscolaClassifOrg_DIV
        If FF = 486096 OrElse FF = 311096 Then
            Pcap = "50"
            Pdiv = "18"
        End If

        '***************************************************************************************************************
        '***************************************************************************************************************
        '***************************{  PARA TODAS AS ESCOLAS FACE 1, FACE 2 E FACE 3 }***********************************
        '***************************************************************************************************************

        Using rpt As New PE074_ModRF3_F1_2023
            ' Table 0 receives the map rows in DT and table 1 the QR row. The indexes follow the
            ' table order defined in the report.
            rpt.Database.Tables(0).SetDataSource(DT)
            rpt.Database.Tables(1).SetDataSource(dtqr)

            ' Formula fields take Crystal formula text, so text values are wrapped in single
            ' quotes to become string literals, while numbers and booleans are passed bare.
            rpt.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
            rpt.DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscola) & "'"
            rpt.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            rpt.DataDefinition.FormulaFields("Programa").Text = "'" & ProgramaSTR & "'"
            rpt.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Telef").Text = "'" & UserHelper.EscolaTelefoneEscola & "'"
            rpt.DataDefinition.FormulaFields("Fax").Text = "'" & UserHelper.EscolaFaxEscola & "'"
            rpt.DataDefinition.FormulaFields("Email").Text = "'" & UserHelper.EscolaEmailEscola & "'"
            rpt.DataDefinition.FormulaFields("Min").Text = "'" & UserHelper.EscolaClassifOrg_MIN & "'"
            rpt.DataDefinition.FormulaFields("Sec").Text = "'" & UserHelper.EscolaClassifOrg_SEC & "'"
            rpt.DataDefinition.FormulaFields("Cap").Text = "'" & Pcap & "'"
            rpt.DataDefinition.FormulaFields("Div").Text = "'" & Pdiv & "'"
            rpt.DataDefinition.FormulaFields("Sub").Text = "'" & UserHelper.EscolaClassifOrg_SUB & "'"
            ' Before 2021 only the first three digits of FF are printed. For example, FF 311096
            ' shows as "311" in 2020 and as "311096" from 2021.
            rpt.DataDefinition.FormulaFields("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"
            ' The eight column headings are fixed codes. Faces 2 and 3/4 repeat them, and T1..T8
            ' there follow the same order.
            rpt.DataDefinition.FormulaFields("C1").Text = "'190'"
            rpt.DataDefinition.FormulaFields("C2").Text = "'191'"
            rpt.DataDefinition.FormulaFields("C3").Text = "'192'"
            rpt.DataDefinition.FormulaFields("C4").Text = "'197'"
            rpt.DataDefinition.FormulaFields("C5").Text = "'198'"
            rpt.DataDefinition.FormulaFields("C6").Text = "'199'"
            rpt.DataDefinition.FormulaFields("C7").Text = "'957'"
            rpt.DataDefinition.FormulaFields("C8").Text = "'519'"
            ' The Boolean converts to the text True or False, which Crystal reads as a boolean
            ' literal.
            rpt.DataDefinition.FormulaFields("Esconde").Text = EscondeDadosMapa1
            ' "A Transportar" is the default caption. It is replaced by "Total" only when the
            ' payment block is printed on this face.
            rpt.DataDefinition.FormulaFields("Total").Text = "'A Transportar'"
            If Not EscondeDadosMapa1 Then
                rpt.DataDefinition.FormulaFields("Total").Text = "'Total'"
                ' The NIB is split into positions 1-4, 5-19 and 20-21. Mid returns shorter or
                ' empty text for a shorter value instead of failing.
                rpt.DataDefinition.FormulaFields("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'"
                rpt.DataDefinition.FormulaFields("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'"
                rpt.DataDefinition.FormulaFields("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'"
                rpt.DataDefinition.FormulaFields("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'"
                ' Doubles are converted with the current culture, and any comma becomes a dot so
                ' Crystal parses a number. For example, 1234.5 under a comma culture gives
                ' "1234,5", which becomes "1234.5".
                rpt.DataDefinition.FormulaFields("TotalAbonos").Text = Replace(TotalRequisicao, ",", ".")
                rpt.DataDefinition.FormulaFields("IRS").Text = Replace(Totais._IRS, ",", ".")
                rpt.DataDefinition.FormulaFields("ADSE").Text = Replace(Totais._ADSE, ",", ".")
                rpt.DataDefinition.FormulaFields("CGA").Text = Replace(Totais._CGA, ",", ".")
                rpt.DataDefinition.FormulaFields("SS").Text = Replace(Totais._SS, ",", ".")
                rpt.DataDefinition.FormulaFields("OutrosDesc").Text = Replace(Totais._OutrosDesc, ",", ".")
                rpt.DataDefinition.FormulaFields("TotalLiquido").Text = Replace(Totais._Liquido, ",", ".")
                ' The gross figure is rebuilt here as net plus every deduction from Totais, rather
                ' than taken from TotalRequisicao.
                rpt.DataDefinition.FormulaFields("TotalLiqEDescontos").Text = Replace(Totais._Liquido + Totais._IRS + Totais._ADSE + Totais._CGA + Totais._SS + Totais._OutrosDesc, ",", ".")
                rpt.DataDefinition.FormulaFields("TotalAnexoII").Text = Replace(TotalRequisicao, ",", ".")
                rpt.DataDefinition.FormulaFields("Quantia").Text = "'" & Quantia & "'"
                rpt.DataDefinition.FormulaFields("Localidade").Text = "'" & Utils.FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                ' The day is padded to two digits, so the 5th prints as "05"; the month name comes
                ' from Utils.DaNomeMes.
                rpt.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                rpt.DataDefinition.FormulaFields("MesData").Text = "'" & Utils.DaNomeMes(Date.Now.Month, False) & "'"
            End If

            ' The PDF stream is taken inside the Using block, so the report object is disposed
            ' while the exported stream is kept for the merge.
            RptDS = rpt.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        End Using

        '***************************************************************************************************************
        '***************************************************************************************************************
        '********************************{    PARA TODAS AS ESCOLAS FACE 2    }*************************************
        '***************************************************************************************************************

        If EscondeDadosMapa1 Then
            ' Face 2 is built only when face 1 hid its totals. It repeats the header and adds the
            ' per-code totals and the payment block.
            Using rpt As New PE074_ModRF3_F2_2023
                ' DT2 holds the rows for this page; the QR table is bound again so the code also
                ' appears here.
                rpt.Database.Tables(0).SetDataSource(DT2)
                rpt.Database.Tables(1).SetDataSource(dtqr)

                rpt.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
                rpt.DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscola) & "'"
                rpt.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
                rpt.DataDefinition.FormulaFields("Programa").Text = "'" & ProgramaSTR & "'"
                rpt.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"
                rpt.DataDefinition.FormulaFields("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"
                rpt.DataDefinition.FormulaFields("C1").Text = "'190'"
                rpt.DataDefinition.FormulaFields("C2").Text = "'191'"
                rpt.DataDefinition.FormulaFields("C3").Text = "'192'"
                rpt.DataDefinition.FormulaFields("C4").Text = "'197'"
                rpt.DataDefinition.FormulaFields("C5").Text = "'198'"
                rpt.DataDefinition.FormulaFields("C6").Text = "'199'"
                rpt.DataDefinition.FormulaFields("C7").Text = "'957'"
                rpt.DataDefinition.FormulaFields("C8").Text = "'519'"

                ' The passed-in per-code totals and the grand total go in as bare numbers with dot
                ' decimals.
                rpt.DataDefinition.FormulaFields("T1").Text = Replace(Total190, ",", ".")
                rpt.DataDefinition.FormulaFields("T2").Text = Replace(Total191, ",", ".")
                rpt.DataDefinition.FormulaFields("T3").Text = Replace(Total192, ",", ".")
                rpt.DataDefinition.FormulaFields("T4").Text = Replace(Total197, ",", ".")
                rpt.DataDefinition.FormulaFields("T5").Text = Replace(Total198, ",", ".")
                rpt.DataDefinition.FormulaFields("T6").Text = Replace(Total199, ",", ".")
                rpt.DataDefinition.FormulaFields("T7").Text = Replace(Total957, ",", ".")
                rpt.DataDefinition.FormulaFields("T8").Text = Replace(Total519, ",", ".")
                rpt.DataDefinition.FormulaFields("TTotal").Text = Replace(TTotal, ",", ".")

                rpt.DataDefinition.FormulaFields("Total").Text = "'Total'"
                rpt.DataDefinition.FormulaFields("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'"
                rpt.DataDefinition.FormulaFields("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'"
                rpt.DataDefinition.FormulaFields("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'"
                rpt.DataDefinition.FormulaFields("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'"
                rpt.DataDefinition.FormulaFields("TotalAbonos").Text = Replace(TotalRequisicao, ",", ".")
                rpt.DataDefinition.FormulaFields("IRS").Text = Replace(Totais._IRS, ",", ".")
                rpt.DataDefinition.FormulaFields("ADSE").Text = Replace(Totais._ADSE, ",", ".")
                rpt.DataDefinition.FormulaFields("CGA").Text = Replace(Totais._CGA, ",", ".")
                rpt.DataDefinition.FormulaFields("SS").Text = Replace(Totais._SS, ",", ".")
                rpt.DataDefinition.FormulaFields("OutrosDesc").Text = Replace(Totais._OutrosDesc, ",", ".")
                rpt.DataDefinition.FormulaFields("TotalLiquido").Text = Replace(Totais._Liquido, ",", ".")
                rpt.DataDefinition.FormulaFields("TotalLiqEDescontos").Text = Replace(Totais._Liquido + Totais._IRS + Totais._ADSE + Totais._CGA + Totais._SS + Totais._OutrosDesc, ",", ".")
                rpt.DataDefinition.FormulaFields("TotalAnexoII").Text = Replace(TotalRequisicao, ",", ".")
                rpt.DataDefinition.FormulaFields("Quantia").Text = "'" & Quantia & "'"
                rpt.DataDefinition.FormulaFields("Localidade").Text = "'" & Utils.FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                rpt.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                rpt.DataDefinition.FormulaFields("MesData").Text = "'" & Utils.DaNomeMes(Date.Now.Month, False) & "'"
                ' When DT3 has rows, a continuation page follows, so this page is numbered 2/4 and
                ' the footer flag is set. Otherwise Folha keeps the report's own value.
                If DT3.Rows.Count > 0 Then
                    rpt.DataDefinition.FormulaFields("EscondeFoter").Text = True
                    rpt.DataDefinition.FormulaFields("Folha").Text = "'2/4'"
                End If

                ' This stream becomes the second part of the merged PDF.
                RptDS1 = rpt.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
            End Using

            ' The continuation page prints running totals: each passed-in total plus the sum of
            ' the matching DT2 column. For example, Total190 = 100 with DT2 rows of C1 = 20 and 30
            ' gives T1 = 150.
            If DT3.Rows.Count > 0 Then
                Dim TT1 As Double = Total190
                Dim TT2 As Double = Total191
                Dim TT3 As Double = Total192
                Dim TT4 As Double = Total197
                Dim TT5 As Double = Total198
                Dim TT6 As Double = Total199
                Dim TT7 As Double = Total957
                Dim TT8 As Double = Total519
                Dim TTT As Double = TTotal
                For Each r As DataRow In DT2.Rows
                    ' Try is given 0.0 as the fallback value for each column read.
                    TT1 += r.Try(Of Double)("C1", 0.0)
                    TT2 += r.Try(Of Double)("C2", 0.0)
                    TT3 += r.Try(Of Double)("C3", 0.0)
                    TT4 += r.Try(Of Double)("C4", 0.0)
                    TT5 += r.Try(Of Double)("C5", 0.0)
                    TT6 += r.Try(Of Double)("C6", 0.0)
                    TT7 += r.Try(Of Double)("C7", 0.0)
                    TT8 += r.Try(Of Double)("C8", 0.0)
                    TTT += r.Try(Of Double)("Total", 0.0)
                Next

                Using rpt As New PE074_ModRF3_F2_2023
                    ' The same face 2 layout is reused, with DT3 as its rows and the same QR
                    ' table.
                    rpt.Database.Tables(0).SetDataSource(DT3)
                    rpt.Database.Tables(1).SetDataSource(dtqr)

                    rpt.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
                    rpt.DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscola) & "'"
                    rpt.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
                    rpt.DataDefinition.FormulaFields("Programa").Text = "'" & ProgramaSTR & "'"
                    rpt.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"
                    rpt.DataDefinition.FormulaFields("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"
                    rpt.DataDefinition.FormulaFields("C1").Text = "'190'"
                    rpt.DataDefinition.FormulaFields("C2").Text = "'191'"
                    rpt.DataDefinition.FormulaFields("C3").Text = "'192'"
                    rpt.DataDefinition.FormulaFields("C4").Text = "'197'"
                    rpt.DataDefinition.FormulaFields("C5").Text = "'198'"
                    rpt.DataDefinition.FormulaFields("C6").Text = "'199'"
                    rpt.DataDefinition.FormulaFields("C7").Text = "'957'"
                    rpt.DataDefinition.FormulaFields("C8").Text = "'519'"
                    rpt.DataDefinition.FormulaFields("T1").Text = Replace(TT1, ",", ".")
                    rpt.DataDefinition.FormulaFields("T2").Text = Replace(TT2, ",", ".")
                    rpt.DataDefinition.FormulaFields("T3").Text = Replace(TT3, ",", ".")
                    rpt.DataDefinition.FormulaFields("T4").Text = Replace(TT4, ",", ".")
                    rpt.DataDefinition.FormulaFields("T5").Text = Replace(TT5, ",", ".")
                    rpt.DataDefinition.FormulaFields("T6").Text = Replace(TT6, ",", ".")
                    rpt.DataDefinition.FormulaFields("T7").Text = Replace(TT7, ",", ".")
                    rpt.DataDefinition.FormulaFields("T8").Text = Replace(TT8, ",", ".")
                    rpt.DataDefinition.FormulaFields("TTotal").Text = Replace(TTT, ",", ".")

                    rpt.DataDefinition.FormulaFields("Total").Text = "'Total'"
                    rpt.DataDefinition.FormulaFields("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'"
                    rpt.DataDefinition.FormulaFields("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'"
                    rpt.DataDefinition.FormulaFields("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'"
                    rpt.DataDefinition.FormulaFields("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'"
                    rpt.DataDefinition.FormulaFields("TotalAbonos").Text = Replace(TotalRequisicao, ",", ".")
                    rpt.DataDefinition.FormulaFields("IRS").Text = Replace(Totais._IRS, ",", ".")
                    rpt.DataDefinition.FormulaFields("ADSE").Text = Replace(Totais._ADSE, ",", ".")
                    rpt.DataDefinition.FormulaFields("CGA").Text = Replace(Totais._CGA, ",", ".")
                    rpt.DataDefinition.FormulaFields("SS").Text = Replace(Totais._SS, ",", ".")
                    rpt.DataDefinition.FormulaFields("OutrosDesc").Text = Replace(Totais._OutrosDesc, ",", ".")
                    rpt.DataDefinition.FormulaFields("TotalLiquido").Text = Replace(Totais._Liquido, ",", ".")
                    rpt.DataDefinition.FormulaFields("TotalLiqEDescontos").Text = Replace(Totais._Liquido + Totais._IRS + Totais._ADSE + Totais._CGA + Totais._SS + Totais._OutrosDesc, ",", ".")
                    rpt.DataDefinition.FormulaFields("TotalAnexoII").Text = Replace(TotalRequisicao, ",", ".")
                    rpt.DataDefinition.FormulaFields("Quantia").Text = "'" & Quantia & "'"
                    rpt.DataDefinition.FormulaFields("Localidade").Text = "'" & Utils.FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                    rpt.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                    rpt.DataDefinition.FormulaFields("MesData").Text = "'" & Utils.DaNomeMes(Date.Now.Month, False) & "'"
                    ' On this last financial page the footer flag is cleared and the page is
                    ' numbered 3/4.
                    rpt.DataDefinition.FormulaFields("EscondeFoter").Text = False
                    rpt.DataDefinition.FormulaFields("Folha").Text = "'3/4'"

                    RptDS2 = rpt.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
                End Using
            End If
        End If

        '***************************************************************************************************************
        '***************************************************************************************************************
        '*************************************{    PARA TODAS AS ESCOLAS FACE 3    }*************************************
        '***************************************************************************************************************
        Dim DT4 As DataTable
        ' Face 3 is built in every case for years before 2025; its only table row is the
        ' observations text.
        Using rpt As New PE074_ModRF3_F3
            ' DT4 holds one row with Observacoes, which is bound as the report's single table.
            DT4 = New DataTable
            DT4.Columns.Add("OBS", GetType(String))
            DT4.Rows.Add(Observacoes)
            DT4.AcceptChanges()
            rpt.Database.Tables(0).SetDataSource(DT4)
            rpt.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
            rpt.DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscola) & "'"
            rpt.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            rpt.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"
            ' The page numbers match the pages produced. Hidden totals with DT3 rows give four
            ' pages (4/4), hidden totals without DT3 rows give three (3/3), and shown totals give
            ' two (2/2).
            If EscondeDadosMapa1 Then
                If DT3.Rows.Count > 0 Then
                    rpt.DataDefinition.FormulaFields("Folha").Text = "'4/4'"
                Else
                    rpt.DataDefinition.FormulaFields("Folha").Text = "'3/3'"
                End If
            Else
                rpt.DataDefinition.FormulaFields("Folha").Text = "'2/2'"
            End If

            Dim D1 As Integer = 0
            Dim D2 As Integer = 0
            Dim D3 As Integer = 0
            Dim D4 As Integer = 0
            ' Row 0 of DTPessoal fills D1..D4 and row 1 fills ND1..ND4, with each cell converted
            ' implicitly to Integer. Fewer than two rows, fewer than four columns or a non-numeric
            ' cell makes these lines throw.
            D1 = DTPessoal.Rows(0)(0)
            D2 = DTPessoal.Rows(0)(1)
            D3 = DTPessoal.Rows(0)(2)
            D4 = DTPessoal.Rows(0)(3)
            Dim ND1 As Integer = 0
            Dim ND2 As Integer = 0
            Dim ND3 As Integer = 0
            Dim ND4 As Integer = 0
            ND1 = DTPessoal.Rows(1)(0)
            ND2 = DTPessoal.Rows(1)(1)
            ND3 = DTPessoal.Rows(1)(2)
            ND4 = DTPessoal.Rows(1)(3)
            ' The counts are passed as bare numeric formula text without quotes.
            rpt.DataDefinition.FormulaFields("D1").Text = "" & D1 & ""
            rpt.DataDefinition.FormulaFields("D2").Text = "" & D2 & ""
            rpt.DataDefinition.FormulaFields("D3").Text = "" & D3 & ""
            rpt.DataDefinition.FormulaFields("D4").Text = "" & D4 & ""
            rpt.DataDefinition.FormulaFields("ND1").Text = "" & ND1 & ""
            rpt.DataDefinition.FormulaFields("ND2").Text = "" & ND2 & ""
            rpt.DataDefinition.FormulaFields("ND3").Text = "" & ND3 & ""
            rpt.DataDefinition.FormulaFields("ND4").Text = "" & ND4 & ""
            ' The place and date fields are filled the same way as on the earlier faces.
            rpt.DataDefinition.FormulaFields("Localidade").Text = "'" & Utils.FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
            rpt.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
            rpt.DataDefinition.FormulaFields("MesData").Text = "'" & Utils.DaNomeMes(Date.Now.Month, False) & "'"

            ' This stream is added last, so face 3 ends the merged PDF.
            RptDS4 = rpt.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        End Using

        '***************************************************************************************************************
        '************************************************{ FUSÂO }*******************************************************
        '***************************************************************************************************************
        If Not RptDS Is Nothing Then listCrystals.Add(RptDS)
        ' The streams are appended in page order, which sets the page order in the merged PDF.
        If Not RptDS1 Is Nothing Then listCrystals.Add(RptDS1)
        If Not RptDS2 Is Nothing Then listCrystals.Add(RptDS2)
        If Not RptDS4 Is Nothing Then listCrystals.Add(RptDS4)
        ' Any non-zero count counts as True here, so the merge and download run whenever at least
        ' one page was exported.
        If listCrystals.Count Then
            ' The download file name comes from the school's MISI code and the requisition number.
            Dim NomeFicheiro As String = New RequisicaoFundosService().DaNomeFicheiroRFundos(UserHelper.EscolaCodigoEscolaMISI, NumeroRequisicao)
            ' The pages are merged into one PDF and sent to the browser as a PDF download.
            Me.SendFile(Utils.JuntarVariosPDFsNumSo(Me, listCrystals), NomeFicheiro, InovarMais.Core.[Shared].DownloadContentType.Pdf)
        Else
            ' This message is shown only when the list holds no stream.
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

        ' The streams are disposed only after SendFile returns, so they stay open while the merge
        ' reads them.
        For Each item In listCrystals
            item.Dispose()
        Next
    End Sub

End Class
