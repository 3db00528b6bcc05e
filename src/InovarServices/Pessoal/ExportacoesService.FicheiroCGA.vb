Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class ExportacoesService

        ''' <summary>
        ''' The month's CGA file CQF200, fixed width: a header "1" + year/month (6) + the school's CGA code (6) +
        ''' NIF (9) + description (60); one "2" record per line (of the funding source when FF is not 0) +
        ''' CGA number (7) + name (60) + situation code (2) + movement (2) + effective date (8, yyyyMMdd or
        ''' blanks) + days (2) + pay, quota and contribution in cents (12 each); a trailer "9" + number of
        ''' records (6) + total quotas and contributions in cents (15 each).
        ''' </summary>
        Public Function CriaFicheiroExportacaoCGA(Ano As Integer, Mes As Integer, CodigoCGA As String, DescricaoCGA As String, NIF As String, FF As Integer,
                                                  Linhas As List(Of DTOLinhaFicheiroCGA)) As System.Text.StringBuilder
            Dim sb As New System.Text.StringBuilder
            sb.Append("1").Append(Fixo(Ano & Format(UtilVencimentosService.GetMesNormalDoMesAdicional(Mes), "00"), 6, "0"c, True)).Append(Fixo(CodigoCGA, 6, "0"c, True)).Append(Fixo(NIF, 9, "0"c, True)) _
              .Append(Fixo(DescricaoCGA, 60, " "c, False)).Append(vbCrLf)
            Dim ffs = {GLOBAL_.FFService.GetFF_111(Ano, ""), GLOBAL_.FFService.GetFF_123(Ano, Mes, ""), UtilVencimentosService.GetFF242(Ano)}
            Dim n = 0, tq As Long = 0, tc As Long = 0
            Dim C = Function(v As Double) CLng(Math.Round(v * 100))
            For Each L In Linhas
                Dim r = L.Remuneracao_Final, q = L.Quota_Final, ct = L.Contribuicao_Final
                If FF <> 0 Then
                    If Not L.Fonte_Financiamento.Split("/"c).Contains(CStr(FF)) Then Continue For
                    Dim i = Array.IndexOf(ffs, CStr(FF))
                    r = {L.Remuneracao_111, L._Remuneracao123, L.Remuneracao_242}(i) : q = {L.Quota_111, L._Quota123, L.Quota_242}(i) : ct = {L.Contribuicao_111, L._Contribuicao123, L.Contribuicao_242}(i)
                End If
                Dim efeito = If(IsDate(L.Data_Efeito), CDate(L.Data_Efeito).ToString("yyyyMMdd"), "")
                sb.Append("2").Append(Fixo(CStr(CLng(L.Numero_CGA)), 7, "0"c, True)).Append(Fixo(GLOBAL_.UtilService.TiraAcentos(L.Nome_Beneficiario), 60, " "c, False)) _
                  .Append(Fixo(L.Codigo_Situacao, 2, " "c, True)).Append(Fixo(L.Codigo_Movimento, 2, "0"c, True)).Append(Fixo(efeito, 8, " "c, False)).Append(Fixo(CStr(L.Numero_Dias), 2, "0"c, True)) _
                  .Append(Fixo(CStr(C(r)), 12, "0"c, True)).Append(Fixo(CStr(C(q)), 12, "0"c, True)).Append(Fixo(CStr(C(ct)), 12, "0"c, True)).Append(vbCrLf)
                n += 1 : tq += C(q) : tc += C(ct)
            Next
            sb.Append("9").Append(Fixo(CStr(n), 6, "0"c, True)).Append(Fixo(CStr(tq), 15, "0"c, True)).Append(Fixo(CStr(tc), 15, "0"c, True)).Append(vbCrLf)
            Return sb
        End Function

    End Class

End Namespace
