' Prints a funds requisition as one PDF built from two to four sheets: a main sheet, an optional
' continuation sheet, a further optional continuation sheet, and an observations sheet that is
' always built. Payroll totals for the year, month and funding source are fetched once and printed
' on every sheet that carries the payment block. Amounts per funding source are gathered into a
' dictionary keyed on three-character code prefixes. Together with the school's identity and the
' payroll totals, that dictionary forms the QR text, whose image appears on every data sheet.
' EscondeDadosMapa1 and whether DT3 has rows decide which sheets exist and how their "n/m" labels
' read. The exported streams are merged in sheet order and sent as a download.
Imports InovarDal.DalObjects
Imports InovarMais.Core.Security
Imports InovarMais.Core.Utils
Imports InovarMais.Core.Web
Imports InovarServices
Imports System.IO
Imports System.Web.HttpContext
Imports System.Windows.Forms
Imports Gizmox.WebGUI.Forms
Imports System.Linq
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Data.SqlClient
Imports InovarDal
Imports Telerik.Reporting.Processing
Imports InovarServices.Pessoal.UtilVencimentosService
Imports System.Web
Imports QRCoder
Imports InovarServices.Pessoal
Partial Public Class PE074
    Inherits UserControlBase






    ''' <summary>
    ''' Parameter roles: DT, DT2 and DT3 are the row sources for sheets 1, 2 and 3. DTPessoal
    ''' supplies two rows of four counts for the observations sheet. Total190 to Total519 and TTotal
    ''' are the column totals printed on sheet 2 and the starting point of sheet 3's totals. Mes is
    ''' the month text printed on the sheets, while NumMes is the month number passed to the
    ''' services.
    ''' </summary>
    Private Sub ImprimeMapa_2025(Ano As Integer, Mes As String, NumMes As Integer, FF As Integer, NumeroRequisicao As Integer, Observacoes As String, TotalRequisicao As Double, Total190 As Double, Total191 As Double, Total192 As Double, Total197 As Double, Total198 As Double, Total199 As Double, Total957 As Double, Total519 As Double, TTotal As Double, EscondeDadosMapa1 As Boolean, DT As System.Data.DataTable, DT2 As System.Data.DataTable, DT3 As System.Data.DataTable, DTPessoal As System.Data.DataTable)

        Dim Util As New InovarServices.GLOBAL_.UtilService
        ' output1 holds the main sheet, output2 and output3 the continuation sheets and output0
        ' the observations sheet; each stays Nothing when its sheet is not produced and is then
        ' left out of the merge list.
        Dim output0 As Stream = Nothing
        Dim output1 As Stream = Nothing
        Dim output2 As Stream = Nothing
        Dim output3 As Stream = Nothing

        Dim listStreams As New List(Of Stream)
        ' Fetched once for the year, month and funding source. Its IRS, ADSE, CGA, SS,
        ' other-deductions and net fields fill the payment block of every sheet, and from 2024 the
        ' same object also feeds the QR text.
        Dim DetalheFolha As InovarServices.Pessoal.ContabilidadePOCEService.DtoIGEFETotaisReqFundosPessoal = (New InovarServices.Pessoal.ContabilidadePOCEService).GetTotaisLiqDesc_ReqFundos_Pessoal_IGEFE(Ano, NumMes, FF)

        Dim DecSep As String = GLOBAL_.UtilService.DaCaracterSeparadorDecimal
        Dim TotalExtenso As String
        ' The total is rounded to two decimals, turned into text and split on the current decimal
        ' separator, so the euro and cent parts can be written in words separately. Example with a
        ' comma separator: 1234.5 becomes "1234,5", which splits into "1234" and "5". The cent
        ' part is then padded to "50" so it reads as fifty cents, not five. A whole amount such as
        ' 1234 yields a single element, and only the euro part is written.
        Dim Numeros() As String = Split(GLOBAL_.UtilService.Arredonda(TotalRequisicao, 2), DecSep)
        If UBound(Numeros) = 0 Then

            ' In both branches the " e Zero" text is removed from the words returned for the euro
            ' part.
            TotalExtenso = Replace(Util.PorExtenso2(Numeros(0)), " e Zero", "") & " euros"
        Else
            TotalExtenso = Replace(Util.PorExtenso2(Numeros(0)), " e Zero", "") & " euros e " & Util.PorExtenso2(If(Len(Numeros(1)) = 1, Numeros(1) & "0", Numeros(1))) & " cêntimos "
        End If


        ' Only the 111, 123 and 242 slots can receive the requisition total: a slot gets the full
        ' TotalRequisicao when FF equals the code its service returns for this year (and month,
        ' for 123). Every other slot stays 0.
        Dim FF_111 As Double = 0
        If FF = GLOBAL_.FFService.GetFF_111(Ano, "") Then FF_111 = TotalRequisicao
        Dim FF_113 As Double = 0
        Dim FF_119 As Double = 0

        Dim FF_121 As Double = 0
        Dim FF_123 As Double = 0
        If FF = GLOBAL_.FFService.GetFF_123(Ano, NumMes, "") Then FF_123 = TotalRequisicao

        Dim FF_129 As Double = 0
        Dim FF_153 As Double = 0
        Dim FF_242 As Double = 0
        If FF = UtilVencimentosService.GetFF242(Ano) Then FF_242 = TotalRequisicao

        Dim RubricaSaldo As String = ""

        'Dictionary Linha FP - Entidade(3) vs. Total(18): 
        Dim DC_LinhasFP = New Dictionary(Of String, Double)
        ' Keys are the first three characters of each funding-source code. Dictionary.Add throws
        ' on a duplicate key, so the 111, 113, 119 and 121 codes must have distinct prefixes for
        ' the given year; the 113 entry always starts at 0.
        DC_LinhasFP.Add(Strings.Left(GLOBAL_.FFService.GetFF_111(Ano, ""), 3), FF_111)
        DC_LinhasFP.Add(Strings.Left(GLOBAL_.FFService.GetFF_113(Ano, ""), 3), 0)
        DC_LinhasFP.Add(Strings.Left(GLOBAL_.FFService.GetFF_119(Ano, ""), 3), FF_119)


        DC_LinhasFP.Add(Strings.Left(GLOBAL_.FFService.GetFF_121(Ano, ""), 3), FF_121)

        ' The 123 code may share its prefix with a code already added. In that case its amount is
        ' added to the existing entry instead of calling Add, which would throw. Example: if the
        ' 111 and 123 codes share a prefix and FF matches the 123 code, that one entry ends up
        ' holding the whole total.
        If DC_LinhasFP.ContainsKey(Strings.Left(GLOBAL_.FFService.GetFF_123(Ano, NumMes, ""), 3)) Then
            DC_LinhasFP(Strings.Left(GLOBAL_.FFService.GetFF_123(Ano, NumMes, ""), 3)) += FF_123
        Else
            DC_LinhasFP.Add(Strings.Left(GLOBAL_.FFService.GetFF_123(Ano, NumMes, ""), 3), FF_123)
        End If
        ' The remaining sources go through CheckValoresParaQRCode with the same dictionary, their
        ' three-character prefix and their amount; the 282 and 288 calls always pass 0.
        CheckValoresParaQRCode(DC_LinhasFP, Strings.Left(GLOBAL_.FFService.GetFF_129(Ano, ""), 3), FF_129)

        CheckValoresParaQRCode(DC_LinhasFP, Strings.Left(GLOBAL_.FFService.GetFF_153(Ano, ""), 3), FF_153)

        CheckValoresParaQRCode(DC_LinhasFP, Strings.Left(GLOBAL_.FFService.GetFF_243(Ano, ""), 3), FF_242)
        CheckValoresParaQRCode(DC_LinhasFP, Strings.Left(GLOBAL_.FFService.GetFF_282(Ano, ""), 3), 0)
        CheckValoresParaQRCode(DC_LinhasFP, Strings.Left(GLOBAL_.FFService.GetFF_288(Ano, ""), 3), 0)
        ' Receipt-note total for this school, year, requisition and funding source; it is passed
        ' to the QR text generator.
        Dim VencimentoLegal As Decimal = (New InovarServices.Pessoal.ContabilidadeService).GetTotalNotasReceita(UserHelper.IDDaEscola, Ano, NumeroRequisicao, FF)
        Dim FFSaldos As String = "M017"
        ' The saldo code defaults to "M017". It switches to "M096" only when this requisition went
        ' to the 123 slot with a positive total and that year's 123 code ends in "096".
        If FF_123 > 0 AndAlso Strings.Right(GLOBAL_.FFService.GetFF_123(Ano, NumMes, ""), 3) = "096" Then FFSaldos = "M096"

        Dim ReqFundosService = New InovarServices.Pessoal.RequisicaoFundosService()
        Dim StringQRBarCode As String
        ' Requisitions from 2024 onwards use the newer QR layout, which also takes the payroll
        ' detail; earlier years use the 2017 layout, and both receive the same 0 argument.
        If Ano >= 2024 Then
            StringQRBarCode = GeraStringQrBarCode_Apartir2024(UserHelper.EscolaNIFEscola, UserHelper.EscolaCodigoEscolaMISI, Ano, NumMes, NumeroRequisicao, TotalRequisicao, 0, VencimentoLegal, DC_LinhasFP, FFSaldos, DetalheFolha)
        Else
            StringQRBarCode = GeraStringQrBarCode_Apartir2017(UserHelper.EscolaNIFEscola, UserHelper.EscolaCodigoEscolaMISI, Ano, NumMes, NumeroRequisicao, TotalRequisicao, 0, VencimentoLegal, DC_LinhasFP, FFSaldos)
        End If

        ' The QR text is rendered once into image bytes and reused on sheets 1 to 3.
        Dim ImagemQRCode As Byte() = GeraImagemQrCode(StringQRBarCode)



        ' Each data sheet binds its second table to this one-row table with a single byte-array
        ' column to show the QR image.
        Dim DTQRBarCode As New Data.DataTable
        DTQRBarCode.Columns.Add(New Data.DataColumn("Imagem_1", GetType(Byte())))
        DTQRBarCode.Rows.Add(ImagemQRCode)
        DTQRBarCode.AcceptChanges()


        ' Programa label printed on sheets 1 to 3: "PROGRAMA 013" from 2026 onwards, "PROGRAMA 09"
        ' before.
        Dim Programa As String = "PROGRAMA 09"
        If Ano >= 2026 Then Programa = "PROGRAMA 013"
        Dim Cap As String = UserHelper.EscolaClassifOrg_CAP
        Dim Div As String = UserHelper.EscolaClassifOrg_DIV
        ' For these two funding-source codes, the chapter and division printed on sheet 1 are
        ' fixed values instead of the school's own classification.
        If FF = 486096 OrElse FF = 311096 Then
            Cap = "50"
            Div = "18"
        End If


        ' Sheet 1 is always built. The header, the "n/year" requisition number and the
        ' classification fields always appear on it. The payment block (bank number, NIF, payroll
        ' totals, amount in words, place and date) is filled only when the data does not continue
        ' on sheet 2.
        Using Mapa As New PE074_ModRF3_F1_2025
            Mapa.Database.Tables(0).SetDataSource(DT)
            Mapa.Database.Tables(1).SetDataSource(DTQRBarCode) 'imagem 1

            ' Text values are wrapped in single quotes to form Crystal string literals; FazTexto
            ' doubles a single quote inside the school's code and name.
            Mapa.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
            Mapa.DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
            Mapa.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Mapa.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"

            Mapa.DataDefinition.FormulaFields("Programa").Text = "'" & Programa & "'"


            '''''NReq
            Mapa.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"


            Mapa.DataDefinition.FormulaFields("Telef").Text = "'" & UserHelper.EscolaTelefoneEscola & "'"
            Mapa.DataDefinition.FormulaFields("Fax").Text = "'" & UserHelper.EscolaFaxEscola & "'"
            Mapa.DataDefinition.FormulaFields("Email").Text = "'" & UserHelper.EscolaEmailEscola & "'"

            Mapa.DataDefinition.FormulaFields("Min").Text = "'" & UserHelper.EscolaClassifOrg_MIN & "'"
            Mapa.DataDefinition.FormulaFields("Sec").Text = "'" & UserHelper.EscolaClassifOrg_SEC & "'"
            Mapa.DataDefinition.FormulaFields("Cap").Text = "'" & Cap & "'"

            Mapa.DataDefinition.FormulaFields("Div").Text = "'" & Div & "'"
            Mapa.DataDefinition.FormulaFields("Sub").Text = "'" & UserHelper.EscolaClassifOrg_SUB & "'"

            ' Before 2021 only the first three characters of FF are shown, and from 2021 the full
            ' code. Example: FF 123456 prints "123" for 2020 and "123456" for 2021.
            Mapa.DataDefinition.FormulaFields("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"


            Mapa.DataDefinition.FormulaFields("C1").Text = "'" & GLOBAL_.ActivService.GetAtiv_190(Ano) & "'" 'activ
            Mapa.DataDefinition.FormulaFields("C3").Text = "'" & GLOBAL_.ActivService.GetAtiv_191_192(Ano, UserHelper.EscolaNIFEscola) & "'" 'val 10.a

            Mapa.DataDefinition.FormulaFields("C4").Text = "'" & GLOBAL_.ActivService.GetAtiv_197(Ano) & "'" 'val activ 
            Mapa.DataDefinition.FormulaFields("C5").Text = "'" & GLOBAL_.ActivService.GetAtiv_198(Ano) & "'" 'val activ
            Mapa.DataDefinition.FormulaFields("C6").Text = "'" & GLOBAL_.ActivService.GetAtiv_199(Ano) & "'" 'Outros Activos
            Mapa.DataDefinition.FormulaFields("C7").Text = "'957'" 'Abono
            Mapa.DataDefinition.FormulaFields("C8").Text = "'519'" 'Outros Passivos
            ' The Boolean becomes the text "True" or "False" and is passed unquoted, so the
            ' formula holds a Boolean literal rather than a string.
            Mapa.DataDefinition.FormulaFields("Esconde").Text = EscondeDadosMapa1
            ' When the data continues on sheet 2, sheet 1 ends with "A Transportar" and its
            ' payment fields keep the report's own values.
            Mapa.DataDefinition.FormulaFields("Total").Text = "'A Transportar'"
            If EscondeDadosMapa1 = False Then
                Mapa.DataDefinition.FormulaFields("Total").Text = "'Total'"

                ' The bank number is cut with 1-based Mid into characters 1-4, 5-19 and 20-21; a
                ' shorter value gives shorter or empty parts rather than an error.
                Mapa.DataDefinition.FormulaFields("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'" 'NIB 1
                Mapa.DataDefinition.FormulaFields("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'" 'NIB 2
                Mapa.DataDefinition.FormulaFields("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'" 'NIB 3

                Mapa.DataDefinition.FormulaFields("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'" 'NIF

                ' Numeric fields are not quoted. The Double is converted with the current culture
                ' and any comma becomes a dot, so the formula holds a numeric literal: 1234,56
                ' becomes 1234.56.
                Mapa.DataDefinition.FormulaFields("TotalAbonos").Text = Replace(TotalRequisicao, ",", ".") 'Valor vencimentos
                Mapa.DataDefinition.FormulaFields("IRS").Text = Replace(DetalheFolha._IRS, ",", ".") 'IRS
                Mapa.DataDefinition.FormulaFields("ADSE").Text = Replace(DetalheFolha._ADSE, ",", ".") 'ADSE 
                Mapa.DataDefinition.FormulaFields("CGA").Text = Replace(DetalheFolha._CGA, ",", ".") 'CGA
                Mapa.DataDefinition.FormulaFields("SS").Text = Replace(DetalheFolha._SS, ",", ".") ''Seguranca Social
                Mapa.DataDefinition.FormulaFields("OutrosDesc").Text = Replace(DetalheFolha._OutrosDesc, ",", ".")
                Mapa.DataDefinition.FormulaFields("TotalLiquido").Text = Replace(DetalheFolha._Liquido, ",", ".") 'Total Liquido
                ' Net pay plus the five deductions. Example: net 800 with IRS 150, ADSE 30, CGA 0,
                ' SS 88 and other deductions 12 prints 1080.
                Mapa.DataDefinition.FormulaFields("TotalLiqEDescontos").Text = Replace(DetalheFolha._Liquido + DetalheFolha._IRS + DetalheFolha._ADSE + DetalheFolha._CGA + DetalheFolha._SS + DetalheFolha._OutrosDesc, ",", ".")


                Mapa.DataDefinition.FormulaFields("TotalAnexoII").Text = Replace(TotalRequisicao, ",", ".")

                Mapa.DataDefinition.FormulaFields("Quantia").Text = "'" & TotalExtenso & "'"

                Mapa.DataDefinition.FormulaFields("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                ' The day is zero-padded to two digits, so the 7th prints "07"; the month name
                ' comes from DaNomeMes.
                Mapa.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                Mapa.DataDefinition.FormulaFields("MesData").Text = "'" & DaNomeMes(Date.Now.Month) & "'"


            End If


            ' Exported inside the Using block, because the report object is disposed when the
            ' block ends.
            output1 = Mapa.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        End Using
        ' Sheet 2 exists only when sheet 1 was marked as continued. It repeats the header and the
        ' full payment block, and prints the column totals received as parameters.
        If EscondeDadosMapa1 Then 'Mapa 2
            Using Mapa2 As New PE074_ModRF3_F2_2025
                Mapa2.Database.Tables(0).SetDataSource(DT2)
                Mapa2.Database.Tables(1).SetDataSource(DTQRBarCode) 'imagem 1
                Mapa2.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
                Mapa2.DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
                Mapa2.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
                Mapa2.DataDefinition.FormulaFields("Programa").Text = "'" & Programa & "'"

                '''''NReq
                Mapa2.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"


                Mapa2.DataDefinition.FormulaFields("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"
                Mapa2.DataDefinition.FormulaFields("C1").Text = "'" & GLOBAL_.ActivService.GetAtiv_190(Ano) & "'" 'activ
                Mapa2.DataDefinition.FormulaFields("C3").Text = "'" & GLOBAL_.ActivService.GetAtiv_191_192(Ano, UserHelper.EscolaNIFEscola) & "'" 'val 10.a

                Mapa2.DataDefinition.FormulaFields("C4").Text = "'" & GLOBAL_.ActivService.GetAtiv_197(Ano) & "'" 'val activ 
                Mapa2.DataDefinition.FormulaFields("C5").Text = "'" & GLOBAL_.ActivService.GetAtiv_198(Ano) & "'" 'val activ
                Mapa2.DataDefinition.FormulaFields("C6").Text = "'" & GLOBAL_.ActivService.GetAtiv_199(Ano) & "'" 'Outros Activos
                Mapa2.DataDefinition.FormulaFields("C7").Text = "'957'" 'Abono
                Mapa2.DataDefinition.FormulaFields("C8").Text = "'519'" 'Outros Passivos

                Mapa2.DataDefinition.FormulaFields("T1").Text = Replace(Total190, ",", ".")
                ' The 191 and 192 totals are printed together in the single T3 column, under the
                ' one C3 heading taken from GetAtiv_191_192.
                Mapa2.DataDefinition.FormulaFields("T3").Text = Replace(Total191 + Total192, ",", ".")
                Mapa2.DataDefinition.FormulaFields("T4").Text = Replace(Total197, ",", ".")
                Mapa2.DataDefinition.FormulaFields("T5").Text = Replace(Total198, ",", ".")
                Mapa2.DataDefinition.FormulaFields("T6").Text = Replace(Total199, ",", ".")
                Mapa2.DataDefinition.FormulaFields("T7").Text = Replace(Total957, ",", ".")
                Mapa2.DataDefinition.FormulaFields("T8").Text = Replace(Total519, ",", ".")
                Mapa2.DataDefinition.FormulaFields("TTotal").Text = Replace(TTotal, ",", ".")
                Mapa2.DataDefinition.FormulaFields("Total").Text = "'Total'"

                Mapa2.DataDefinition.FormulaFields("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'" 'NIB 1
                Mapa2.DataDefinition.FormulaFields("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'" 'NIB 2
                Mapa2.DataDefinition.FormulaFields("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'" 'NIB 3

                Mapa2.DataDefinition.FormulaFields("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'" 'NIF

                Mapa2.DataDefinition.FormulaFields("TotalAbonos").Text = Replace(TotalRequisicao, ",", ".") 'Valor vencimentos
                Mapa2.DataDefinition.FormulaFields("IRS").Text = Replace(DetalheFolha._IRS, ",", ".") 'IRS
                Mapa2.DataDefinition.FormulaFields("ADSE").Text = Replace(DetalheFolha._ADSE, ",", ".") 'ADSE 
                Mapa2.DataDefinition.FormulaFields("CGA").Text = Replace(DetalheFolha._CGA, ",", ".") 'CGA
                Mapa2.DataDefinition.FormulaFields("SS").Text = Replace(DetalheFolha._SS, ",", ".") ''Seguranca Social
                Mapa2.DataDefinition.FormulaFields("OutrosDesc").Text = Replace(DetalheFolha._OutrosDesc, ",", ".")
                Mapa2.DataDefinition.FormulaFields("TotalLiquido").Text = Replace(DetalheFolha._Liquido, ",", ".") 'Total Liquido
                Mapa2.DataDefinition.FormulaFields("TotalLiqEDescontos").Text = Replace(DetalheFolha._Liquido + DetalheFolha._IRS + DetalheFolha._ADSE + DetalheFolha._CGA + DetalheFolha._SS + DetalheFolha._OutrosDesc, ",", ".")


                Mapa2.DataDefinition.FormulaFields("TotalAnexoII").Text = Replace(TotalRequisicao, ",", ".")

                Mapa2.DataDefinition.FormulaFields("Quantia").Text = "'" & TotalExtenso & "'"

                Mapa2.DataDefinition.FormulaFields("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                Mapa2.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                Mapa2.DataDefinition.FormulaFields("MesData").Text = "'" & DaNomeMes(Date.Now.Month) & "'"

                ' When a third sheet follows, sheet 2 hides its footer and is labelled 2 of 4;
                ' otherwise both fields keep the report's defaults.
                If DT3.Rows.Count > 0 Then Mapa2.DataDefinition.FormulaFields("EscondeFoter").Text = True
                If DT3.Rows.Count > 0 Then Mapa2.DataDefinition.FormulaFields("Folha").Text = "'2/4'"
                output2 = Mapa2.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
            End Using

            ' Sheet 3 shows DT3's rows with running totals: the parameter totals plus every DT2
            ' row, each column read through DR.Try with 0.0 as fallback. Example: Total190 of 100
            ' and DT2 rows with C1 of 20 and 30 give T1 = 150.
            If DT3.Rows.Count > 0 Then

                Dim T1 As Double = Total190
                Dim T3 As Double = Total191
                Dim T3a As Double = Total192
                Dim T4 As Double = Total197
                Dim T5 As Double = Total198
                Dim T6 As Double = Total199
                Dim T7 As Double = Total957
                Dim T8 As Double = Total519
                Dim TT As Double = TTotal

                For Each DR As DataRow In DT2.Rows
                    T1 += DR.Try("C1", 0.0)
                    ' DT2 columns C2 and C3 accumulate separately and are summed again into the
                    ' single T3 field below.
                    T3 += DR.Try("C2", 0.0)
                    T3a += DR.Try("C3", 0.0)
                    T4 += DR.Try("C4", 0.0)
                    T5 += DR.Try("C5", 0.0)
                    T6 += DR.Try("C6", 0.0)
                    T7 += DR.Try("C7", 0.0)
                    T8 += DR.Try("C8", 0.0)
                    TT += DR.Try("Total", 0.0)
                Next


                Using Mapa2 As New PE074_ModRF3_F2_2025
                    Mapa2.Database.Tables(0).SetDataSource(DT3)
                    Mapa2.Database.Tables(1).SetDataSource(DTQRBarCode) 'imagem 1

                    Mapa2.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
                    Mapa2.DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
                    Mapa2.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
                    Mapa2.DataDefinition.FormulaFields("Programa").Text = "'" & Programa & "'"

                    '''''NReq
                    Mapa2.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"



                    Mapa2.DataDefinition.FormulaFields("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"
                    Mapa2.DataDefinition.FormulaFields("C1").Text = "'" & GLOBAL_.ActivService.GetAtiv_190(Ano) & "'" 'activ
                    Mapa2.DataDefinition.FormulaFields("C3").Text = "'" & GLOBAL_.ActivService.GetAtiv_191_192(Ano, UserHelper.EscolaNIFEscola) & "'" 'val 10.a

                    Mapa2.DataDefinition.FormulaFields("C4").Text = "'" & GLOBAL_.ActivService.GetAtiv_197(Ano) & "'" 'val activ 
                    Mapa2.DataDefinition.FormulaFields("C5").Text = "'" & GLOBAL_.ActivService.GetAtiv_198(Ano) & "'" 'val activ
                    Mapa2.DataDefinition.FormulaFields("C6").Text = "'" & GLOBAL_.ActivService.GetAtiv_199(Ano) & "'" 'Outros Activos
                    Mapa2.DataDefinition.FormulaFields("C7").Text = "'957'" 'Abono
                    Mapa2.DataDefinition.FormulaFields("C8").Text = "'519'" 'Outros Passivos

                    Mapa2.DataDefinition.FormulaFields("T1").Text = Replace(T1, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("T3").Text = Replace(T3 + T3a, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("T4").Text = Replace(T4, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("T5").Text = Replace(T5, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("T6").Text = Replace(T6, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("T7").Text = Replace(T7, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("T8").Text = Replace(T8, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("TTotal").Text = Replace(TT, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("Total").Text = "'Total'"
                    Mapa2.DataDefinition.FormulaFields("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'" 'NIB 1
                    Mapa2.DataDefinition.FormulaFields("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'" 'NIB 2
                    Mapa2.DataDefinition.FormulaFields("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'" 'NIB 3

                    Mapa2.DataDefinition.FormulaFields("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'" 'NIF
                    Mapa2.DataDefinition.FormulaFields("TotalAbonos").Text = Replace(TotalRequisicao, ",", ".") 'Valor vencimentos
                    Mapa2.DataDefinition.FormulaFields("IRS").Text = Replace(DetalheFolha._IRS, ",", ".") 'IRS
                    Mapa2.DataDefinition.FormulaFields("ADSE").Text = Replace(DetalheFolha._ADSE, ",", ".") 'ADSE 
                    Mapa2.DataDefinition.FormulaFields("CGA").Text = Replace(DetalheFolha._CGA, ",", ".") 'CGA
                    Mapa2.DataDefinition.FormulaFields("SS").Text = Replace(DetalheFolha._SS, ",", ".") ''Seguranca Social
                    Mapa2.DataDefinition.FormulaFields("OutrosDesc").Text = Replace(DetalheFolha._OutrosDesc, ",", ".")
                    Mapa2.DataDefinition.FormulaFields("TotalLiquido").Text = Replace(DetalheFolha._Liquido, ",", ".") 'Total Liquido
                    Mapa2.DataDefinition.FormulaFields("TotalLiqEDescontos").Text = Replace(DetalheFolha._Liquido + DetalheFolha._IRS + DetalheFolha._ADSE + DetalheFolha._CGA + DetalheFolha._SS + DetalheFolha._OutrosDesc, ",", ".")


                    Mapa2.DataDefinition.FormulaFields("TotalAnexoII").Text = Replace(TotalRequisicao, ",", ".")

                    Mapa2.DataDefinition.FormulaFields("Quantia").Text = "'" & TotalExtenso & "'"

                    Mapa2.DataDefinition.FormulaFields("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                    Mapa2.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                    Mapa2.DataDefinition.FormulaFields("MesData").Text = "'" & DaNomeMes(Date.Now.Month) & "'"
                    ' Unlike sheet 2 in this case, sheet 3 shows its footer and is labelled 3 of
                    ' 4.
                    Mapa2.DataDefinition.FormulaFields("EscondeFoter").Text = False
                    Mapa2.DataDefinition.FormulaFields("Folha").Text = "'3/4'"
                    output3 = Mapa2.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
                End Using
            End If
        End If

        ' The observations sheet is always built, and the single Observacoes text is its only data
        ' row.
        Using RDMapa2Observacoes As New PE074_ModRF3_F3
            Dim dtMapa2 As New Data.DataTable
            dtMapa2.Columns.Add(New Data.DataColumn("OBS", GetType(String)))
            dtMapa2.Rows.Add(Observacoes)
            dtMapa2.AcceptChanges()

            RDMapa2Observacoes.Database.Tables(0).SetDataSource(dtMapa2)

            RDMapa2Observacoes.DataDefinition.FormulaFields("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
            RDMapa2Observacoes.DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
            RDMapa2Observacoes.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            RDMapa2Observacoes.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            '''''NReq
            RDMapa2Observacoes.DataDefinition.FormulaFields("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"

            ' The page label follows the sheets actually produced: 2/2 for main plus observations,
            ' 3/3 when sheet 2 exists, 4/4 when sheets 2 and 3 exist.
            If EscondeDadosMapa1 Then
                If DT3.Rows.Count > 0 Then
                    RDMapa2Observacoes.DataDefinition.FormulaFields("Folha").Text = "'4/4'"
                Else
                    RDMapa2Observacoes.DataDefinition.FormulaFields("Folha").Text = "'3/3'"
                End If
            Else
                RDMapa2Observacoes.DataDefinition.FormulaFields("Folha").Text = "'2/2'"
            End If


            'DTPessoal
            Dim ND1 As Integer = 0, ND2 As Integer = 0, ND3 As Integer = 0, ND4 As Integer = 0
            ' DTPessoal must have at least two rows with four columns convertible to Integer; a
            ' missing row or a DBNull value throws here. Row 0 fills formulas D1-D4 and row 1
            ' fills ND1-ND4.
            ND1 = DTPessoal.Rows(0)(0)
            ND2 = DTPessoal.Rows(0)(1)
            ND3 = DTPessoal.Rows(0)(2)
            ND4 = DTPessoal.Rows(0)(3)

            Dim E1 As Integer = 0, E2 As Integer = 0, E3 As Integer = 0, E4 As Integer = 0
            E1 = DTPessoal.Rows(1)(0)
            E2 = DTPessoal.Rows(1)(1)
            E3 = DTPessoal.Rows(1)(2)
            E4 = DTPessoal.Rows(1)(3)

            ' Concatenating with an empty string gives unquoted text, so these counts are read as
            ' numbers.
            RDMapa2Observacoes.DataDefinition.FormulaFields("D1").Text = ND1 & ""
            RDMapa2Observacoes.DataDefinition.FormulaFields("D2").Text = ND2 & ""
            RDMapa2Observacoes.DataDefinition.FormulaFields("D3").Text = ND3 & ""
            RDMapa2Observacoes.DataDefinition.FormulaFields("D4").Text = ND4 & ""

            RDMapa2Observacoes.DataDefinition.FormulaFields("ND1").Text = E1 & ""
            RDMapa2Observacoes.DataDefinition.FormulaFields("ND2").Text = E2 & ""
            RDMapa2Observacoes.DataDefinition.FormulaFields("ND3").Text = E3 & ""
            RDMapa2Observacoes.DataDefinition.FormulaFields("ND4").Text = E4 & ""

            RDMapa2Observacoes.DataDefinition.FormulaFields("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
            RDMapa2Observacoes.DataDefinition.FormulaFields("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
            RDMapa2Observacoes.DataDefinition.FormulaFields("MesData").Text = "'" & DaNomeMes(Date.Now.Month) & "'"
            output0 = RDMapa2Observacoes.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        End Using
        ' The order of these calls sets the page order of the merged PDF: main sheet, sheet 2,
        ' sheet 3, then observations, even though the observations stream is named output0.
        If output1 IsNot Nothing Then listStreams.Add(output1)
        If output2 IsNot Nothing Then listStreams.Add(output2)
        If output3 IsNot Nothing Then listStreams.Add(output3)
        If output0 IsNot Nothing Then listStreams.Add(output0)
        ' Count is used directly as the condition, so any nonzero count is True.
        If listStreams.Count Then
            ' The service builds the file name from the school code and requisition number, and
            ' the merged PDF is sent as a download.
            Dim NomeFicheiro As String = New InovarServices.Pessoal.RequisicaoFundosService().DaNomeFicheiroRFundos(UserHelper.EscolaCodigoEscolaMISI, NumeroRequisicao)
            SendFile(JuntarVariosPDFsNumSo(Me, listStreams), NomeFicheiro, DownloadContentType.Pdf)
        Else
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

        ' The streams are disposed only after the merge and the send have been given them.
        For Each aStream As Stream In listStreams
            aStream.Dispose()
        Next
    End Sub









End Class
