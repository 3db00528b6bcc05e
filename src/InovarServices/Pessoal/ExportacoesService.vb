Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The text files the payroll sends to outside bodies, built from a month's file lines. The social
    ''' security file is fixed width: a header "1" + year/month (6) + the school's SS code (4) and number
    ''' (11) + NIF (9) + name (60); one "2" record per line + NISS (11) + name (60) + reference
    ''' year/month (6) + nature (2) + sign (1) + pay in cents (12) + days (2) + total rate in
    ''' hundredths (5); a trailer "9" + number of records (6) + total pay in cents (15).
    ''' </summary>
    Partial Public Class ExportacoesService

        ''' <summary>The month's social security file (until June 2016): the lines of the given rates and, when FF is not 0, of that funding source.</summary>
        Public Function CriaFicheiroExportacaoSS(Ano As Integer, Mes As Integer, MesAno As String, CodigoSS As String, NumeroSS As String, NomeSS As String, NIF As String,
                                                 FF As Integer, ListaTaxas As List(Of Double), Linhas As List(Of DTOLinhaFicheiroSS)) As System.Text.StringBuilder
            Dim sb As New System.Text.StringBuilder
            sb.Append("1").Append(Fixo(MesAno, 6, "0"c, True)).Append(Fixo(CodigoSS, 4, "0"c, True)).Append(Fixo(NumeroSS, 11, "0"c, True)).Append(Fixo(NIF, 9, "0"c, True)).Append(Fixo(NomeSS, 60, " "c, False)).Append(vbCrLf)
            Dim n = 0, total As Long = 0
            For Each L In Linhas
                If Not ListaTaxas.Contains(GLOBAL_.UtilService.Arredonda(L.Taxa_Funcionario + L.Taxa_Entidade, 2)) Then Continue For
                If FF <> 0 AndAlso Not L.Fonte_Financiamento.Split("/"c).Contains(CStr(FF)) Then Continue For
                Dim cents = CLng(Math.Round(L.Remuneracao_Final * 100))
                sb.Append("2").Append(Fixo(L.Numero_SS, 11, "0"c, True)).Append(Fixo(GLOBAL_.UtilService.TiraAcentos(L.Nome_Beneficiario), 60, " "c, False)).Append(Fixo(L.AnoMes_Referencia, 6, "0"c, True)) _
                  .Append(Fixo(L.Sigla_NaturezaRemun, 2, " "c, False)).Append(If(L.Sinal_Remuneracao = "-", "-", "+")).Append(Fixo(CStr(cents), 12, "0"c, True)) _
                  .Append(Fixo(CStr(L.Numero_Dias), 2, "0"c, True)).Append(Fixo(CStr(CLng(Math.Round((L.Taxa_Funcionario + L.Taxa_Entidade) * 100))), 5, "0"c, True)).Append(vbCrLf)
                n += 1
                total += If(L.Sinal_Remuneracao = "-", -cents, cents)
            Next
            sb.Append("9").Append(Fixo(CStr(n), 6, "0"c, True)).Append(Fixo(CStr(Math.Abs(total)), 15, "0"c, True)).Append(vbCrLf)
            Return sb
        End Function

        ''' <summary>From July 2016 one file per total rate, keyed "year+month##rate" (the caller names each "SS year+month rate.txt").</summary>
        Public Function CriaFicheiroExportacaoSS_APartirJulho2016(MesAno As String, CodigoSS As String, NumeroSS As String, NomeSS As String, NIF As String, FF As Integer,
                                                                   ListaTaxas As List(Of Double), Linhas As List(Of DTOLinhaFicheiroSS)) As Dictionary(Of String, System.Text.StringBuilder)
            Dim res As New Dictionary(Of String, System.Text.StringBuilder)
            For Each t In ListaTaxas
                res.Add(MesAno & "##" & Replace(Replace(CStr(t), ",", ""), ".", ""), CriaFicheiroExportacaoSS(CInt(Left(MesAno, 4)), CInt(Right(MesAno, 2)), MesAno, CodigoSS, NumeroSS, NomeSS, NIF, FF, New List(Of Double) From {t}, Linhas))
            Next
            Return res
        End Function

        ''' <summary>A value cut or padded to a field's width (numbers padded on the left).</summary>
        Private Shared Function Fixo(Valor As String, Tamanho As Integer, Enchimento As Char, Esquerda As Boolean) As String
            Valor = If(Valor, "")
            If Valor.Length > Tamanho Then Return If(Esquerda, Valor.Substring(Valor.Length - Tamanho), Valor.Substring(0, Tamanho))
            Return If(Esquerda, Valor.PadLeft(Tamanho, Enchimento), Valor.PadRight(Tamanho, Enchimento))
        End Function

    End Class

End Namespace
