Imports System.Text
Imports System.Xml
Imports System.Xml.Linq
Imports InovarMais.Core.Extensions
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class ExportacoesService

        ''' <summary>What a bank line pays from the chosen funding sources.</summary>
        Private Shared Function ValorBanco(L As DTOLinhaFicheiroBanco, Ano As Integer, Mes As Integer, ListaFF As List(Of Integer)) As Double
            ' Sums only the per-source amounts whose code is in ListaFF. For example, with only
            ' 111 chosen, Valor_111Receber 800.5 and Valor_123Receber 200, the result is 800.5.
            Dim v As Double = 0
            If ListaFF.Contains(CInt(GLOBAL_.FFService.GetFF_111(Ano, ""))) Then v += L.Valor_111Receber
            If ListaFF.Contains(CInt(GLOBAL_.FFService.GetFF_123(Ano, Mes, ""))) Then v += L.Valor_123Receber
            If ListaFF.Contains(CInt(UtilVencimentosService.GetFF242(Ano))) Then v += L.Valor_242Receber
            ' Rounded to cents, so callers can turn it into cents or euros without leftover
            ' fractions.
            Return Math.Round(v, 2)
        End Function

        Private Shared Function Campo(Texto As String, Tamanho As Integer) As String
            ' Removes accents, uppercases, cuts to the width and pads with spaces: "José" at width
            ' 6 gives "JOSE  ", and Nothing gives all spaces.
            Return Left(If(Texto, "").StripAccents().ToUpper(), Tamanho).PadRight(Tamanho)
        End Function

        Private Shared Function Digitos(Texto As String) As String
            ' Keeps the digits only: "12-34 5" gives "12345", and Nothing gives "".
            Return New String(If(Texto, "").Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        ''' <summary>
        ''' The fixed-width transfer file (AEV.DAT) of the lines paid from the chosen funding sources: a header "1" (bank, school reference,
        ''' transfer date AAAAMMDD, school NIB), a line "2" per worker (NIB, amount in cents, name, process no.) and a trailer "9" (count, total), each line ended by CRLF.
        ''' </summary>
        Public Function CriaFicheiroBanco_FicheiroNormal(Ano As Integer, Mes As Integer, ListaFF As List(Of Integer), CodigoBanco As String, Referencia As String, DataRD As String,
                                                         NIBEscola As String, Linhas As List(Of DTOLinhaFicheiroBanco)) As StringBuilder
            Dim sb As New StringBuilder
            ' The header is "1", the bank code zero-padded to 4, the reference in 9 characters,
            ' DataRD as given, and the school NIB's digits zero-padded to 21.
            sb.Append("1" & CodigoBanco.PadLeft(4, "0"c) & Campo(Referencia, 9) & DataRD & Digitos(NIBEscola).PadLeft(21, "0"c) & vbCrLf)
            Dim n = 0, total As Long = 0
            For Each L In Linhas
                ' ValorBanco has already rounded to 2 places, and CLng rounds the product, so
                ' 12.34 gives 1234 even if the multiplication yields 1233.9999.
                Dim cent = CLng(ValorBanco(L, Ano, Mes, ListaFF) * 100)
                ' Lines paying nothing from the chosen sources are neither written nor counted.
                If cent <= 0 Then Continue For
                ' The NIB is used when present; otherwise the IBAN from its fifth character on,
                ' which drops the country code and check digits. The record then holds that
                ' account zero-padded to 21, the cents to 13, the name to 30 and the process
                ' number to 10.
                sb.Append("2" & Digitos(If(L.NIB_Funcionario <> "", L.NIB_Funcionario, Mid(L._IBANFuncionario, 5))).PadLeft(21, "0"c) & cent.ToString().PadLeft(13, "0"c) &
                          Campo(L.Nome_Funcionario, 30) & L.Numero_Processo.ToString().PadLeft(10, "0"c) & vbCrLf)
                ' The count and total cover only the lines written, so the trailer matches the
                ' body.
                n += 1 : total += cent
            Next
            ' The trailer is "9", the record count zero-padded to 14 and the total in cents
            ' zero-padded to 13.
            sb.Append("9" & n.ToString().PadLeft(14, "0"c) & total.ToString().PadLeft(13, "0"c) & vbCrLf)
            Return sb
        End Function

        ''' <summary>The treasury (DGT) transfer file: the header "1" also names the DGT code, file number, branch and issuing account.</summary>
        Public Function CriaFicheiroBanco_FicheiroDGT(Ano As Integer, Mes As Integer, ListaFF As List(Of Integer), CodigoDGT As String, Numero As String, DataBanco As String, Balcao As String,
                                                      ContaEmissora As String, Linhas As List(Of DTOLinhaFicheiroBanco)) As StringBuilder
            ' Builds the normal file with bank code "0781", the DGT code in the reference field
            ' and the issuing account in the NIB field.
            Dim sb = CriaFicheiroBanco_FicheiroNormal(Ano, Mes, ListaFF, "0781", CodigoDGT, DataBanco, ContaEmissora, Linhas)
            ' Inserts the 2-digit file number and the 4-digit branch just before the first CRLF,
            ' at the end of the header line. The other lines are unchanged.
            sb.Insert(sb.ToString().IndexOf(vbCrLf), Digitos(Numero).PadLeft(2, "0"c) & Digitos(Balcao).PadLeft(4, "0"c))
            Return sb
        End Function

        ''' <summary>
        ''' Writes the SEPA credit transfer (pain.001.001.03) of the lines paid from the chosen funding sources to Caminho and checks it
        ''' against the XSD at CaminhoXSD; returns the errors, "" when valid.
        ''' </summary>
        Public Function BuildXml_SEPA(Ano As Integer, Mes As Integer, NIFEscola As String, Referencia As String, IBANEscola As String, SWIFTEscola As String, DataTransferencia As Date,
                                      Linhas As List(Of DTOLinhaFicheiroBanco), ListaFF As List(Of Integer), Caminho As String, CaminhoXSD As String, Sequencia As Integer,
                                      Urgente As Boolean, DGT As Boolean) As String
            Dim ns As XNamespace = "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"
            ' Each line is paired once with its amount; lines with zero or negative amounts are
            ' dropped, so NbOfTxs and CtrlSum count only paid lines.
            Dim pagos = Linhas.Select(Function(l) Tuple.Create(l, ValorBanco(l, Ano, Mes, ListaFF))).Where(Function(t) t.Item2 > 0).ToList()
            Dim soma = pagos.Sum(Function(t) t.Item2).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            ' The id is the NIF's digits, the year, the two-digit month and the two-digit
            ' sequence, cut to 35 characters. It serves as MsgId, PmtInfId and the prefix of every
            ' EndToEndId.
            Dim id = Left(Digitos(NIFEscola) & Ano & Mes.ToString("00") & Sequencia.ToString("00"), 35)
            ' The debtor name is trimmed, stripped of accents and kept to 70 characters; it is
            ' also the initiating party.
            Dim nome = Left(Trim(If(Referencia, "")).StripAccents(), 70)
            Dim tipo = New XElement(ns + "PmtTpInf")
            ' InstrPrty is added before SvcLvl because the pain.001 schema orders PmtTpInf that
            ' way.
            If Urgente Then tipo.Add(New XElement(ns + "InstrPrty", "HIGH"))
            tipo.Add(New XElement(ns + "SvcLvl", New XElement(ns + "Cd", "SEPA")))
            Dim pmt = New XElement(ns + "PmtInf", New XElement(ns + "PmtInfId", id), New XElement(ns + "PmtMtd", "TRF"), New XElement(ns + "NbOfTxs", pagos.Count), New XElement(ns + "CtrlSum", soma),
                tipo, New XElement(ns + "ReqdExctnDt", DataTransferencia.ToString("yyyy-MM-dd")), New XElement(ns + "Dbtr", New XElement(ns + "Nm", nome)),
                New XElement(ns + "DbtrAcct", New XElement(ns + "Id", New XElement(ns + "IBAN", Trim(IBANEscola).Replace(" ", "")))),
                New XElement(ns + "DbtrAgt", New XElement(ns + "FinInstnId", New XElement(ns + "BIC", Trim(SWIFTEscola)))), New XElement(ns + "ChrgBr", "SLEV"))
            ' The counter starts at 1 for the first paid line. EndToEndId is the id plus this
            ' counter in 5 digits, so each transaction's id differs within the file.
            Dim i = 0
            For Each t In pagos
                i += 1
                pmt.Add(New XElement(ns + "CdtTrfTxInf", New XElement(ns + "PmtId", New XElement(ns + "EndToEndId", id & i.ToString("00000"))),
                    New XElement(ns + "Amt", New XElement(ns + "InstdAmt", New XAttribute("Ccy", "EUR"), t.Item2.ToString("0.00", Globalization.CultureInfo.InvariantCulture))),
                    New XElement(ns + "CdtrAgt", New XElement(ns + "FinInstnId", New XElement(ns + "BIC", Trim(t.Item1._BICSWIFTFuncionario)))),
                    New XElement(ns + "Cdtr", New XElement(ns + "Nm", Left(t.Item1.Nome_Funcionario.StripAccents(), 70))),
                    New XElement(ns + "CdtrAcct", New XElement(ns + "Id", New XElement(ns + "IBAN", Trim(t.Item1._IBANFuncionario).Replace(" ", "")))),
                    New XElement(ns + "RmtInf", New XElement(ns + "Ustrd", "VENCIMENTO " & Mes.ToString("00") & "/" & Ano))))
            Next
            ' The group header repeats the transaction count and control sum of PmtInf; CreDtTm is
            ' local time without an offset.
            Dim doc = New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), New XElement(ns + "Document", New XElement(ns + "CstmrCdtTrfInitn",
                New XElement(ns + "GrpHdr", New XElement(ns + "MsgId", id), New XElement(ns + "CreDtTm", Now.ToString("yyyy-MM-ddTHH:mm:ss")), New XElement(ns + "NbOfTxs", pagos.Count),
                    New XElement(ns + "CtrlSum", soma), New XElement(ns + "InitgPty", New XElement(ns + "Nm", nome))), pmt)))
            ' The file is saved first because the validation below reads it back from disk.
            doc.Save(Local(Caminho))
            Dim erros As New StringBuilder
            Dim cfg As New XmlReaderSettings With {.ValidationType = ValidationType.Schema}
            cfg.Schemas.Add(Nothing, Local(CaminhoXSD))
            AddHandler cfg.ValidationEventHandler, Sub(s, e) erros.AppendLine($"Linha {e.Exception?.LineNumber}: {e.Message}")
            Using r = XmlReader.Create(Local(Caminho), cfg)
                While r.Read() : End While
            End Using
            ' Returns an empty string when the file matches the schema.
            Return erros.ToString()
        End Function

    End Class

End Namespace
