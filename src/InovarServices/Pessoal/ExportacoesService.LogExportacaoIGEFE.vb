Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ExportacoesService

        ''' <summary>The month's IGEFE and IGEFE SEPA sends of the school, one text per export (a line per send: when, file, sent or saved, success).</summary>
        Public Function GetLogExportacaoParaInovarClientes(IDEscola As Integer, Ano As Integer, Mes As Integer) As Dictionary(Of String, String)
            Dim log As New Dictionary(Of String, String)
            ' Each tuple holds the export's label, its table (whose log table is the same name
            ' plus "LOG") and the join condition.
            For Each e In {Tuple.Create("IGEFE", "ExportacaoIGEFE", "e.PK_ExportacaoIGEFE = l.FK_ExportacaoIGEFE"), Tuple.Create("IGEFE SEPA", "ExportacaoIGEFESepa", "e.PK_ExportacaoIGEFESepa = l.FK_ExportacaoIGEFESepa")}
                ' The SEPA log keeps its date in DataRD, the other in Data; ORDER BY 1 sorts by
                ' that date. Table names come only from the fixed tuples, and the school, year and
                ' month are parameters.
                Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT l.Data" & If(e.Item1 = "IGEFE", "", "RD") & ", l.NomeFicheiro, l.EnviouFicheiro, l.EnvioSucesso FROM " & e.Item2 & " e JOIN " & e.Item2 & "LOG l ON " & e.Item3 &
                               " WHERE e.FK_Escola = @e AND e.Ano = @a AND e.Mes = @m ORDER BY 1", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
                ' An export with no log rows that month gets no key in the dictionary.
                If dt.Rows.Count = 0 Then Continue For
                ' Each line reads "dd-MM-yyyy HH:mm file enviado|gravado com|sem sucesso"; a null
                ' date leaves the line starting with a space.
                log.Add(e.Item1, String.Join(vbCrLf, dt.Rows.Cast(Of DataRow).Select(Function(r) If(IsDBNull(r(0)), "", CDate(r(0)).ToString("dd-MM-yyyy HH:mm")) & " " & r(1).ToString() &
                    If(CBool(r(2)), " enviado", " gravado") & If(CBool(r(3)), " com sucesso", " sem sucesso"))))
            Next
            Return log
        End Function

    End Class

End Namespace
