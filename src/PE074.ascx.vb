' Builds a funds-requisition printout and sends it as one PDF made from up to four Crystal Reports
' documents. The documents are filled from ImprimeMapa's arguments and from the school data held
' on UserHelper. ImprimeMapa first works out the amount in words, the per-rubric values and the QR
' payload. It then fills F1, optionally one or two F2 continuation sheets, and an F3 observations
' sheet, exporting each to a PDF stream. The streams are merged in order by JuntarVariosPDFsNumSo,
' sent through SendFile under a name from RequisicaoFundosService, and then disposed. A single QR
' image table is bound into F1 and every F2 report.
Imports PE_101
Imports GePessoalBLL
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports InovarServices
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Forms
Imports GizmoxWebGUI = Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports i9.Telemetry2
Imports InovarMais.Core.Extensions.Data

Imports InovarMais.Core
Imports InovarServices.GLOBAL_

Partial Public Class PE074
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Métodos Vários"
#Region "Imprime Mapa"
    ''' <summary>
    ''' DT feeds sheet one, DT2 and DT3 feed the F2 sheets, and the Total* arguments are the
    ''' per-rubric sums the F2 sheets print. DTPessoal needs at least two rows of four
    ''' Integer-convertible columns. EscondeDadosMapa1 picks the layout. False gives F1 with the
    ''' final totals plus F3. True turns F1 into a carry-forward sheet and adds F2 for DT2, plus a
    ''' second F2 for DT3 when DT3 has rows.
    ''' </summary>
    Private Sub ImprimeMapa(Ano As Integer, Mes As String, NumMes As Integer, FF As Integer, NumeroRequisicao As Integer, Observacoes As String, TotalRequisicao As Double,
                              Total190 As Double, Total191 As Double, Total192 As Double, Total197 As Double, Total198 As Double, Total199 As Double,
                              Total957 As Double, Total519 As Double, TTotal As Double, EscondeDadosMapa1 As Boolean, DT As DataTable, DT2 As DataTable, DT3 As DataTable, DTPessoal As DataTable)

        Dim U As New UtilService
        ' Each export stream stays Nothing when its sheet is skipped, so only the sheets actually
        ' produced reach ListaStream at the end.
        Dim StreamMapaModelo1 As System.IO.Stream = Nothing
        Dim StreamMapaModelo2 As System.IO.Stream = Nothing
        Dim StreamMapaModelo3 As System.IO.Stream = Nothing
        Dim StreamMapaModelo4 As System.IO.Stream = Nothing
        Dim ListaStream As New List(Of System.IO.Stream)

        ' The decimal separator is read at run time, so the split below matches however the
        ' current culture formats the rounded total.
        Dim Separador As String = UtilService.DaCaracterSeparadorDecimal
        ' The total rounded to two places is split into the euro part and, when present, the cents
        ' part.
        Dim valido As String() = Split(UtilService.Arredonda(TotalRequisicao, 2), Separador)
        Dim Quantia As String = ""
        ' No separator in the rounded text means a whole amount, so only the euro part is spelled
        ' out and no cents wording is added.
        If UBound(valido) = 0 Then
            Quantia = Replace(U.PorExtenso2(valido(0)), " e Zero", "") & " euros"
        Else
            ' A single cents digit is padded. A rounded total of 12,5 splits into "12" and "5",
            ' and "5" becomes "50", giving PorExtenso2("12") & " euros e " & PorExtenso2("50") & "
            ' cêntimos ". Any " e Zero" in the euro words is removed.
            Quantia = Replace(U.PorExtenso2(valido(0)), " e Zero", "") & " euros e " & U.PorExtenso2(If(Len(valido(1)) = 1, valido(1) & "0", valido(1))) & " cêntimos "
        End If

        'rubricas
        Dim T111 As Double = If(FF = FFService.GetFF_111(Ano, ""), TotalRequisicao, 0.0) '10601001 - 111 - ABONO PARA FALHAS 
        ' Only T111, T123 and T242 can be nonzero. Each takes the whole TotalRequisicao when FF
        ' equals the code its getter returns for the year, otherwise 0.0. The other rubrics stay
        ' zero and only feed the QR payload.
        Dim T119 As Double = 0.0 '10601003 - 119 - DESCONTO PARA A ADSE
        Dim T121 As Double = 0.0 '10601004 - 121 - DESCONTO PARA O IRS
        Dim T123 As Double = If(FF = FFService.GetFF_123(Ano, NumMes, ""), TotalRequisicao, 0.0) '10601005 - 123 - DESCONTO PARA A CGA
        Dim T129 As Double = 0.0 '10601005 - 129 - DESCONTO PARA SEGURANÇA SOCIAL
        Dim T153 As Double = 0.0 '10601007 - DESCONTO PARA O SINDICATO
        Dim T242 As Double = If(FF = UtilVencimentosService.GetFF242(Ano), TotalRequisicao, 0.0) '10105001 - 242 - REMUNERAÇÕES CERTAS E PERMANENTES
        Dim T280 As Double = 0.0 '10601011 - 280 - OUTRAS RETENÇÕES A FAVOR DA CGA

        'QrCode
        Dim ContentQRCodeAX As String = ""
        ' From 2017 on, the QR payload comes from a dictionary keyed by the first three characters
        ' of each rubric code. Earlier years use the positional GeraStringQrBarCode call instead.
        If Ano >= 2017 Then

            Dim DicionarioFF As New Dictionary(Of String, Double)
            ' Dictionary.Add throws on a repeated key, so these four unconditional adds rely on
            ' the returned codes having distinct three-character prefixes.
            DicionarioFF.Add(Strings.Left(FFService.GetFF_111(Ano, ""), 3), T111)
            DicionarioFF.Add(Strings.Left(FFService.GetFF_113(Ano, ""), 3), 0.0)
            DicionarioFF.Add(Strings.Left(FFService.GetFF_119(Ano, ""), 3), T119)
            DicionarioFF.Add(Strings.Left(FFService.GetFF_121(Ano, ""), 3), T121)
            ' The GetFF_123 prefix may equal one already added, so its value is summed into that
            ' entry rather than added again, which would throw.
            If DicionarioFF.ContainsKey(Strings.Left(FFService.GetFF_123(Ano, NumMes, ""), 3)) Then
                DicionarioFF(Strings.Left(FFService.GetFF_123(Ano, NumMes, ""), 3)) += T123
            Else
                DicionarioFF.Add(Strings.Left(FFService.GetFF_123(Ano, NumMes, ""), 3), T123)
            End If
            ' The remaining rubrics go through CheckValoresParaQRCode, which receives the
            ' dictionary, the three-character prefix and the value for each.
            CheckValoresParaQRCode(DicionarioFF, Strings.Left(FFService.GetFF_129(Ano, ""), 3), T129)
            CheckValoresParaQRCode(DicionarioFF, Strings.Left(FFService.GetFF_153(Ano, ""), 3), T153)
            CheckValoresParaQRCode(DicionarioFF, Strings.Left(FFService.GetFF_243(Ano, ""), 3), T242)
            CheckValoresParaQRCode(DicionarioFF, Strings.Left(FFService.GetFF_282(Ano, ""), 3), 0.0)
            CheckValoresParaQRCode(DicionarioFF, Strings.Left(FFService.GetFF_288(Ano, ""), 3), 0.0)

            'Validar TotalReceita Com o campo no Anexo 2 -> Linha Receita para UMA requisicao
            Dim TotalCalculado As Decimal = New ContabilidadeService().GetTotalNotasReceita(UserHelper.IDDaEscola, Ano, NumeroRequisicao, FF)
            ' TotalCalculado is the receipt-note total that ContabilidadeService returns for this
            ' school, year, requisition and FF. The payload receives it alongside TotalRequisicao.
            ' CodigoRubrica stays M017 unless the next check switches it.
            Dim CodigoRubrica As String = "M017"
            ' M096 is chosen only when T123 received the total and the GetFF_123 code ends in
            ' "096". In every other case M017 stays.
            If T123 > 0.00 AndAlso Strings.Right(FFService.GetFF_123(Ano, NumMes, ""), 3) = "096" Then CodigoRubrica = "M096"


            ' The 2017+ payload is made from the school NIF, the MISI code, the year, the month,
            ' the requisition number, the requisition total, a fixed 0.00, the computed receipt
            ' total, the dictionary and the rubric code.
            ContentQRCodeAX = GeraStringQrBarCode_Apartir2017(UserHelper.EscolaNIFEscola, UserHelper.EscolaCodigoEscolaMISI, Ano, NumMes, NumeroRequisicao, TotalRequisicao, 0.00, TotalCalculado, DicionarioFF,
                                                         CodigoRubrica)
        Else
            ' Months above 12 keep only the digits after the first. For NumMes 112, Mid("112", 2,
            ' 3) gives "12", so 12 is sent. Rubric codes 119, 121, 129, 153 and 280 are literals
            ' here rather than lookups.
            ContentQRCodeAX = GeraStringQrBarCode(UserHelper.EscolaCodigoEscolaMISI, Ano, If(NumMes > 12, CInt(Mid(NumMes, 2, Len(NumMes))), NumMes), NumeroRequisicao,
                                                  Strings.Left(FFService.GetFF_111(Ano, ""), 3), T111, "119", T119, "121", T121,
                                                  Strings.Left(FFService.GetFF_123(Ano, NumMes, ""), 3), T123, "129", T129, "153", T153,
                                                  Strings.Left(UtilVencimentosService.GetFF242(Ano), 3), T242, "280", T280, TotalRequisicao)
        End If


        Dim ContentQRCode As String = ContentQRCodeAX

        ' The QR image bytes go into a one-row table whose Byte() column is Imagem_1. That table
        ' is bound as table 1 of F1 and of each F2 report. AcceptChanges marks the row Unchanged
        ' before binding.
        Dim QrCodeImage = GeraImagemQrCode(ContentQRCode)
        Dim DTQrCode = New DataTable
        DTQrCode.Columns.Add("Imagem_1", GetType(Byte()))
        DTQrCode.Rows.Add({QrCodeImage})
        DTQrCode.AcceptChanges()

        ' The header programme depends on the year. Before 2021 it is PROGRAMA 011; in 2021, and
        ' in 2022 up to month 6, it is PROGRAMA 014; from month 7 of 2022 and in later years it is
        ' PROGRAMA 012. For example, Ano 2022 with NumMes 9 gives PROGRAMA 012.
        Dim Programa As String = "PROGRAMA 011"
        Dim Capitulo As String = UserHelper.EscolaClassifOrg_CAP
        Dim Divisao As String = UserHelper.EscolaClassifOrg_DIV

        ' Chapter and division are forced to "03" before 2022 and for 2022 months below 7.
        ' Otherwise the school's own values from UserHelper stand, as in the Ano 2022, NumMes 9
        ' case.
        If Ano < 2022 Then

            Capitulo = "03"
            Divisao = "03"

        End If

        If Ano >= 2021 Then
            Programa = "PROGRAMA 014"
        End If

        '2022
        If Ano = 2022 Then

            If NumMes < 7 Then
                Programa = "PROGRAMA 014"
                Capitulo = "03"
                Divisao = "03"
            Else
                Programa = "PROGRAMA 012"
            End If

        End If

        If Ano > 2022 Then
            Programa = "PROGRAMA 012"
        End If

        ' These two FF values set Capitulo and Divisao to "50" and "18" in any year, because this
        ' check runs after all the year rules.
        If FF = 486096 OrElse FF = 311096 Then
            Capitulo = "50"
            Divisao = "18"
        End If


        ' F1 is always produced. The Using block disposes the report object as soon as its PDF
        ' stream has been taken.
        Using r As New PE_101.PE074_ModRF3_F1

            r.Database.Tables(0).SetDataSource(DT)

            'QrCode
            r.Database.Tables(1).SetDataSource(DTQrCode)

            ' Text values are wrapped in single quotes so the formula engine reads them as string
            ' literals. Numeric formulas further down are written without quotes.
            r.DataDefinition.FormulaFields.Item("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
            r.DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
            r.DataDefinition.FormulaFields.Item("Ano").Text = "'" & Ano & "'"
            r.DataDefinition.FormulaFields.Item("Mes").Text = "'" & Mes & "'"
            r.DataDefinition.FormulaFields.Item("Programa").Text = "'" & Programa & "'"
            r.DataDefinition.FormulaFields.Item("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"
            r.DataDefinition.FormulaFields.Item("Telef").Text = "'" & UserHelper.EscolaTelefoneEscola & "'"
            r.DataDefinition.FormulaFields.Item("Fax").Text = "'" & UserHelper.EscolaFaxEscola & "'"
            r.DataDefinition.FormulaFields.Item("Email").Text = "'" & UserHelper.EscolaEmailEscola & "'"
            r.DataDefinition.FormulaFields.Item("Min").Text = "'" & UserHelper.EscolaClassifOrg_MIN & "'"
            r.DataDefinition.FormulaFields.Item("Sec").Text = "'" & UserHelper.EscolaClassifOrg_SEC & "'"
            r.DataDefinition.FormulaFields.Item("Cap").Text = "'" & Capitulo & "'"
            r.DataDefinition.FormulaFields.Item("Div").Text = "'" & Divisao & "'"
            r.DataDefinition.FormulaFields.Item("Sub").Text = "'" & UserHelper.EscolaClassifOrg_SUB & "'"
            ' Before 2021 only the first three characters of FF print, so 486096 shows as "486".
            ' From 2021 the full number prints.
            r.DataDefinition.FormulaFields.Item("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"

            'definição das rubricas
            'DESPESA
            r.DataDefinition.FormulaFields.Item("C1").Text = "'190'"
            r.DataDefinition.FormulaFields.Item("C2").Text = "'191'"
            r.DataDefinition.FormulaFields.Item("C3").Text = "'192'"
            r.DataDefinition.FormulaFields.Item("C4").Text = "'197'"
            r.DataDefinition.FormulaFields.Item("C5").Text = "'198'"
            r.DataDefinition.FormulaFields.Item("C6").Text = "'199'"
            r.DataDefinition.FormulaFields.Item("C7").Text = "'957'"
            r.DataDefinition.FormulaFields.Item("C8").Text = "'519'"

            ' Esconde receives the Boolean as formula text. Total starts as 'A Transportar', so a
            ' hidden sheet one reads as a carry-forward page.
            r.DataDefinition.FormulaFields.Item("Esconde").Text = EscondeDadosMapa1
            r.DataDefinition.FormulaFields.Item("Total").Text = "'A Transportar'"

            ' Only a complete sheet one gets the final label, the NIB split, the taxpayer number,
            ' the totals, the amount in words and the print date. Otherwise these appear on the F2
            ' sheets.
            If EscondeDadosMapa1 = False Then

                'tradução
                r.DataDefinition.FormulaFields.Item("Total").Text = "'Total'"

                'NIB da Escola
                r.DataDefinition.FormulaFields.Item("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'"
                ' The NIB is cut into characters 1-4, 5-19 and 20-21. Mid returns shorter or empty
                ' text, rather than failing, when the NIB is shorter than that.
                r.DataDefinition.FormulaFields.Item("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'"
                r.DataDefinition.FormulaFields.Item("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'"

                r.DataDefinition.FormulaFields.Item("NIBIRS1").Text = "''"
                r.DataDefinition.FormulaFields.Item("NIBIRS2").Text = "''"
                r.DataDefinition.FormulaFields.Item("NIBIRS3").Text = "''"

                r.DataDefinition.FormulaFields.Item("NIBADSE1").Text = "''"
                r.DataDefinition.FormulaFields.Item("NIBADSE2").Text = "''"
                r.DataDefinition.FormulaFields.Item("NIBADSE3").Text = "''"

                r.DataDefinition.FormulaFields.Item("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'"
                r.DataDefinition.FormulaFields.Item("NCIRS").Text = "''"
                r.DataDefinition.FormulaFields.Item("NCADSE").Text = "''"

                'Totais
                r.DataDefinition.FormulaFields.Item("TotalAbonos").Text = "" & Replace(TotalRequisicao, ",", ".") & ""
                ' Numeric totals have commas replaced by dots, so 1234,5 formatted in a
                ' comma-decimal culture becomes 1234.5 as the formula engine expects. IRS and ADSE
                ' get empty formula text.
                r.DataDefinition.FormulaFields.Item("IRS").Text = ""
                r.DataDefinition.FormulaFields.Item("ADSE").Text = ""
                r.DataDefinition.FormulaFields.Item("TotalAnexoII").Text = "" & Replace(TotalRequisicao, ",", ".") & ""

                r.DataDefinition.FormulaFields.Item("Quantia").Text = "'" & Quantia & "'"


                'Pedidos do cliente 25/04/2019
                r.DataDefinition.FormulaFields.Item("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                ' The day is zero-padded (5 becomes "05") and the month name comes from DaNomeMes.
                ' Both are taken from the server clock at print time.
                r.DataDefinition.FormulaFields.Item("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                r.DataDefinition.FormulaFields.Item("MesData").Text = "'" & DaNomeMes(Date.Now.Month, False) & "'"

            End If

            ' The export is taken inside the Using block, because the report is disposed right
            ' after it.
            StreamMapaModelo1 = r.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)

        End Using

        ' With sheet one as a carry-forward page, F2 prints DT2 rows with the passed-in Total*
        ' values as T1..T8 and TTotal.
        If EscondeDadosMapa1 Then

            Using r1 As New PE_101.PE074_ModRF3_F2

                ' F2 has the same QR table and header fields as F1, but without Mes and the school
                ' contact fields.
                r1.Database.Tables(0).SetDataSource(DT2)

                'QrCode
                r1.Database.Tables(1).SetDataSource(DTQrCode)

                r1.DataDefinition.FormulaFields.Item("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
                r1.DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
                r1.DataDefinition.FormulaFields.Item("Ano").Text = "'" & Ano & "'"
                r1.DataDefinition.FormulaFields.Item("Programa").Text = "'" & Programa & "'"
                r1.DataDefinition.FormulaFields.Item("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"
                r1.DataDefinition.FormulaFields.Item("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"

                r1.DataDefinition.FormulaFields.Item("C1").Text = "'190'"
                r1.DataDefinition.FormulaFields.Item("C2").Text = "'191'"
                r1.DataDefinition.FormulaFields.Item("C3").Text = "'192'"
                r1.DataDefinition.FormulaFields.Item("C4").Text = "'197'"
                r1.DataDefinition.FormulaFields.Item("C5").Text = "'198'"
                r1.DataDefinition.FormulaFields.Item("C6").Text = "'199'"
                r1.DataDefinition.FormulaFields.Item("C7").Text = "'957'"
                r1.DataDefinition.FormulaFields.Item("C8").Text = "'519'"

                'variavel a usar no formulario
                r1.DataDefinition.FormulaFields.Item("T1").Text = "" & Replace(Total190, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("T2").Text = "" & Replace(Total191, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("T3").Text = "" & Replace(Total192, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("T4").Text = "" & Replace(Total197, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("T5").Text = "" & Replace(Total198, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("T6").Text = "" & Replace(Total199, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("T7").Text = "" & Replace(Total957, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("T8").Text = "" & Replace(Total519, ",", ".") & ""

                r1.DataDefinition.FormulaFields.Item("TTotal").Text = "" & Replace(TTotal, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("Total").Text = "'Total'"

                'NIB da Escola
                r1.DataDefinition.FormulaFields.Item("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'"
                r1.DataDefinition.FormulaFields.Item("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'"
                r1.DataDefinition.FormulaFields.Item("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'"

                r1.DataDefinition.FormulaFields.Item("NIBIRS1").Text = "''"
                r1.DataDefinition.FormulaFields.Item("NIBIRS2").Text = "''"
                r1.DataDefinition.FormulaFields.Item("NIBIRS3").Text = "''"

                r1.DataDefinition.FormulaFields.Item("NIBADSE1").Text = "''"
                r1.DataDefinition.FormulaFields.Item("NIBADSE2").Text = "''"
                r1.DataDefinition.FormulaFields.Item("NIBADSE3").Text = "''"

                r1.DataDefinition.FormulaFields.Item("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'"
                r1.DataDefinition.FormulaFields.Item("NCIRS").Text = "''"
                r1.DataDefinition.FormulaFields.Item("NCADSE").Text = "''"

                'Totais
                r1.DataDefinition.FormulaFields.Item("TotalAbonos").Text = "" & Replace(TotalRequisicao, ",", ".") & ""
                r1.DataDefinition.FormulaFields.Item("IRS").Text = ""
                r1.DataDefinition.FormulaFields.Item("ADSE").Text = ""
                r1.DataDefinition.FormulaFields.Item("TotalAnexoII").Text = "" & Replace(TotalRequisicao, ",", ".") & ""

                r1.DataDefinition.FormulaFields.Item("Quantia").Text = "'" & Quantia & "'"

                'Pedidos do cliente 25/04/2019
                r1.DataDefinition.FormulaFields.Item("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                r1.DataDefinition.FormulaFields.Item("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                r1.DataDefinition.FormulaFields.Item("MesData").Text = "'" & DaNomeMes(Date.Now.Month, False) & "'"

                ' When a DT3 sheet follows, this sheet is numbered 2/4 and EscondeFoter is set
                ' True. Without DT3 rows neither formula is set, so the report's own defaults
                ' apply.
                If DT3.Rows.Count > 0 Then
                    r1.DataDefinition.FormulaFields.Item("EscondeFoter").Text = True 'MESMO NR LINHAS POR PAGINA ACERTAR AQUI TB
                    r1.DataDefinition.FormulaFields.Item("Folha").Text = "'2/4'"
                End If

                StreamMapaModelo2 = r1.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)

            End Using

            ' DT3 rows get a second F2 sheet carrying cumulative totals.
            If DT3.Rows.Count > 0 Then

                'mesmo nr de linhas por pagina
                'so se vai imprimir a segunda pagina
                'soma da segunda parte com a primeira
                Dim VT1 As Double = Total190
                ' The running totals start from the F2 sums and add every DT2 row. If Total190 is
                ' 100 and the DT2 C1 values are 20 and 30, this sheet prints T1 as 150.
                Dim VT2 As Double = Total191
                Dim VT3 As Double = Total192
                Dim VT4 As Double = Total197
                Dim VT5 As Double = Total198
                Dim VT6 As Double = Total199
                Dim VT7 As Double = Total957
                Dim VT8 As Double = Total519
                Dim VTTotal As Double = TTotal

                For Each row As DataRow In DT2.Rows

                    ' row.Try is called with 0.0 as the default for each rubric column C1..C8 and
                    ' for Total.
                    VT1 += row.Try("C1", 0.0)
                    VT2 += row.Try("C2", 0.0)
                    VT3 += row.Try("C3", 0.0)
                    VT4 += row.Try("C4", 0.0)
                    VT5 += row.Try("C5", 0.0)
                    VT6 += row.Try("C6", 0.0)
                    VT7 += row.Try("C7", 0.0)
                    VT8 += row.Try("C8", 0.0)
                    VTTotal += row.Try("Total", 0.0)
                Next

                ' This is a fresh F2 instance bound to DT3 with the cumulative VT values in place
                ' of the passed-in totals.
                Using r2 As New PE_101.PE074_ModRF3_F2

                    r2.Database.Tables(0).SetDataSource(DT3)

                    'QrCode
                    r2.Database.Tables(1).SetDataSource(DTQrCode)

                    r2.DataDefinition.FormulaFields.Item("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
                    r2.DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
                    r2.DataDefinition.FormulaFields.Item("Ano").Text = "'" & Ano & "'"
                    r2.DataDefinition.FormulaFields.Item("Programa").Text = "'" & Programa & "'"
                    r2.DataDefinition.FormulaFields.Item("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"
                    r2.DataDefinition.FormulaFields.Item("FF").Text = "'" & If(Ano < 2021, Strings.Left(FF, 3), CStr(FF)) & "'"

                    r2.DataDefinition.FormulaFields.Item("C1").Text = "'190'"
                    r2.DataDefinition.FormulaFields.Item("C2").Text = "'191'"
                    r2.DataDefinition.FormulaFields.Item("C3").Text = "'192'"
                    r2.DataDefinition.FormulaFields.Item("C4").Text = "'197'"
                    r2.DataDefinition.FormulaFields.Item("C5").Text = "'198'"
                    r2.DataDefinition.FormulaFields.Item("C6").Text = "'199'"
                    r2.DataDefinition.FormulaFields.Item("C7").Text = "'957'"
                    r2.DataDefinition.FormulaFields.Item("C8").Text = "'519'"

                    'variavel a usar no formulario
                    r2.DataDefinition.FormulaFields.Item("T1").Text = "" & Replace(VT1, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("T2").Text = "" & Replace(VT2, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("T3").Text = "" & Replace(VT3, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("T4").Text = "" & Replace(VT4, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("T5").Text = "" & Replace(VT5, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("T6").Text = "" & Replace(VT6, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("T7").Text = "" & Replace(VT7, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("T8").Text = "" & Replace(VT8, ",", ".") & ""

                    r2.DataDefinition.FormulaFields.Item("TTotal").Text = "" & Replace(VTTotal, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("Total").Text = "'Total'"

                    'NIB da Escola
                    r2.DataDefinition.FormulaFields.Item("NIB1").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 1, 4) & "'"
                    r2.DataDefinition.FormulaFields.Item("NIB2").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 5, 15) & "'"
                    r2.DataDefinition.FormulaFields.Item("NIB3").Text = "'" & Mid(UserHelper.EscolaNIBEscola, 20, 2) & "'"

                    r2.DataDefinition.FormulaFields.Item("NIBIRS1").Text = "''"
                    r2.DataDefinition.FormulaFields.Item("NIBIRS2").Text = "''"
                    r2.DataDefinition.FormulaFields.Item("NIBIRS3").Text = "''"

                    r2.DataDefinition.FormulaFields.Item("NIBADSE1").Text = "''"
                    r2.DataDefinition.FormulaFields.Item("NIBADSE2").Text = "''"
                    r2.DataDefinition.FormulaFields.Item("NIBADSE3").Text = "''"

                    r2.DataDefinition.FormulaFields.Item("Contribuinte").Text = "'" & UserHelper.EscolaNIFEscola & "'"
                    r2.DataDefinition.FormulaFields.Item("NCIRS").Text = "''"
                    r2.DataDefinition.FormulaFields.Item("NCADSE").Text = "''"

                    'Totais
                    r2.DataDefinition.FormulaFields.Item("TotalAbonos").Text = "" & Replace(TotalRequisicao, ",", ".") & ""
                    r2.DataDefinition.FormulaFields.Item("IRS").Text = ""
                    r2.DataDefinition.FormulaFields.Item("ADSE").Text = ""
                    r2.DataDefinition.FormulaFields.Item("TotalAnexoII").Text = "" & Replace(TotalRequisicao, ",", ".") & ""

                    r2.DataDefinition.FormulaFields.Item("Quantia").Text = "'" & Quantia & "'"

                    'Pedidos do cliente 25/04/2019
                    r2.DataDefinition.FormulaFields.Item("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
                    r2.DataDefinition.FormulaFields.Item("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
                    r2.DataDefinition.FormulaFields.Item("MesData").Text = "'" & DaNomeMes(Date.Now.Month, False) & "'"

                    'Esconde FoterReport
                    r2.DataDefinition.FormulaFields.Item("EscondeFoter").Text = False
                    ' Unlike the DT2 sheet, this one sets EscondeFoter False and is numbered 3/4.
                    r2.DataDefinition.FormulaFields.Item("Folha").Text = "'3/4'"

                    StreamMapaModelo3 = r2.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)

                End Using


            End If

        End If

        'obsercaoes

        Using r3 = New PE_101.PE074_ModRF3_F3

            ' The observations text becomes a one-row table with the single column OBS, used as
            ' F3's data source.
            Dim T = New DataTable
            T.Columns.Add("OBS", GetType(String))
            T.Rows.Add({Observacoes})
            T.AcceptChanges()
            r3.Database.Tables(0).SetDataSource(T)

            r3.DataDefinition.FormulaFields.Item("CodigoEscola").Text = "'" & FazTexto(UserHelper.EscolaCodigoEscolaMISI) & "'"
            r3.DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
            r3.DataDefinition.FormulaFields.Item("Ano").Text = "'" & Ano & "'"
            r3.DataDefinition.FormulaFields.Item("Mes").Text = "'" & Mes & "'"
            r3.DataDefinition.FormulaFields.Item("NReq").Text = "'" & NumeroRequisicao & "/" & Ano & "'"

            ' Sheet numbering follows the sheets produced. Only F1 gives 2/2, F1 with one F2 gives
            ' 3/3, and both F2 sheets give 4/4.
            If EscondeDadosMapa1 Then
                If DT3.Rows.Count > 0 Then
                    r3.DataDefinition.FormulaFields.Item("Folha").Text = "'4/4'"
                Else
                    r3.DataDefinition.FormulaFields.Item("Folha").Text = "'3/3'"
                End If
            Else
                r3.DataDefinition.FormulaFields.Item("Folha").Text = "'2/2'"
            End If

            'Pedidos do cliente 25/04/2019
            Dim D1 As Integer = 0
            Dim D2 As Integer = 0
            Dim D3 As Integer = 0
            Dim D4 As Integer = 0
            ' Row 0 of DTPessoal fills D1..D4 and row 1 fills ND1..ND4, each converted to Integer.
            ' A table with fewer rows or columns throws here, before any PDF is sent.
            D1 = DTPessoal.Rows(0).Item(0)
            D2 = DTPessoal.Rows(0).Item(1)
            D3 = DTPessoal.Rows(0).Item(2)
            D4 = DTPessoal.Rows(0).Item(3)

            Dim ND1 As Integer = 0
            Dim ND2 As Integer = 0
            Dim ND3 As Integer = 0
            Dim ND4 As Integer = 0
            ND1 = DTPessoal.Rows(1).Item(0)
            ND2 = DTPessoal.Rows(1).Item(1)
            ND3 = DTPessoal.Rows(1).Item(2)
            ND4 = DTPessoal.Rows(1).Item(3)

            ' The counts are written without quotes, so F3 receives them as numeric formulas.
            r3.DataDefinition.FormulaFields.Item("D1").Text = "" & D1 & ""
            r3.DataDefinition.FormulaFields.Item("D2").Text = "" & D2 & ""
            r3.DataDefinition.FormulaFields.Item("D3").Text = "" & D3 & ""
            r3.DataDefinition.FormulaFields.Item("D4").Text = "" & D4 & ""

            r3.DataDefinition.FormulaFields.Item("ND1").Text = "" & ND1 & ""
            r3.DataDefinition.FormulaFields.Item("ND2").Text = "" & ND2 & ""
            r3.DataDefinition.FormulaFields.Item("ND3").Text = "" & ND3 & ""
            r3.DataDefinition.FormulaFields.Item("ND4").Text = "" & ND4 & ""

            'Pedidos do cliente 25/04/2019
            r3.DataDefinition.FormulaFields.Item("Localidade").Text = "'" & FazTexto(UserHelper.EscolaLocalidadeImpressaoEscola) & "'"
            r3.DataDefinition.FormulaFields.Item("Dia").Text = "'" & If(Date.Now.Day < 10, "0", "") & Date.Now.Day & "'"
            r3.DataDefinition.FormulaFields.Item("MesData").Text = "'" & DaNomeMes(Date.Now.Month, False) & "'"


            ' F3 is exported last, and its stream is added last, so it is always the final sheet
            ' of the merged PDF.
            StreamMapaModelo4 = r3.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)

        End Using


        ' The order of these adds fixes the page order in the merged PDF: F1, then the DT2 sheet,
        ' then the DT3 sheet, then observations.
        If StreamMapaModelo1 IsNot Nothing Then ListaStream.Add(StreamMapaModelo1)
        If StreamMapaModelo2 IsNot Nothing Then ListaStream.Add(StreamMapaModelo2)
        If StreamMapaModelo3 IsNot Nothing Then ListaStream.Add(StreamMapaModelo3)
        If StreamMapaModelo4 IsNot Nothing Then ListaStream.Add(StreamMapaModelo4)
        ' Count is used as a Boolean. Any nonzero count sends the merged file, and zero shows the
        ' no-data message instead.
        If ListaStream.Count Then
            'se só for um documento
            'sendfile com o nome do documento
            Dim NomeFicheiro As String
            ' The download name comes from RequisicaoFundosService, using the school's MISI code
            ' and the requisition number.
            NomeFicheiro = (New RequisicaoFundosService).DaNomeFicheiroRFundos(UserHelper.EscolaCodigoEscolaMISI, NumeroRequisicao)
            SendFile(JuntarVariosPDFsNumSo(Me, ListaStream), NomeFicheiro, InovarMais.Core.Shared.DownloadContentType.Pdf)
        Else
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

        ' The source streams are disposed only after the merge and SendFile have returned, so they
        ' stay open for as long as JuntarVariosPDFsNumSo needs them.
        For Each ms As IO.Stream In ListaStream
            ms.Dispose()
        Next

    End Sub
#End Region

#End Region

End Class
