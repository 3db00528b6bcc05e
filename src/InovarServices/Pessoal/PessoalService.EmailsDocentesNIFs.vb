Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The person's e-mail address ("" when none).</summary>
        Public Function GetEmailFuncionario(PKPessoal As Integer, Trimmed As Boolean) As String
            Dim t = SQL.Q(SQL.BdItem.Pessoal, "SELECT Email FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("@p", PKPessoal))
            ' No record gives ""; otherwise the Email column is read through FaltasService.Txt.
            Dim email = If(t.Rows.Count = 0, "", FaltasService.Txt(t.Rows(0), "Email"))
            ' Trimmed removes only leading and trailing spaces.
            Return If(Trimmed, Trim(email), email)
        End Function

        ''' <summary>The e-mail address of each person listed.</summary>
        Public Function GetEmailFuncionario(PKsPessoal As List(Of Integer)) As Dictionary(Of Integer, String)
            Dim emails As New Dictionary(Of Integer, String)
            ' Distinct keeps Dictionary.Add from throwing on a repeated key. Each key costs one
            ' query, and every address is trimmed.
            For Each pk In PKsPessoal.Distinct
                emails.Add(pk, GetEmailFuncionario(pk, True))
            Next
            Return emails
        End Function

        ''' <summary>The teachers (Docente = 'S'), key and name, by name.</summary>
        Public Function GetListaPessoalDocente() As Dictionary(Of Integer, String)
            ' Keyed by PK_Pessoal; the name is read through FaltasService.Txt.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Nome FROM Pessoal WHERE Docente = 'S' ORDER BY Nome").Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r(0)), Function(r) FaltasService.Txt(r, "Nome"))
        End Function

        ''' <summary>The NIFs of these staff members (those with one).</summary>
        Public Function GetListaPKPessoalPeloNIF(PKsPessoal As List(Of Integer)) As List(Of String)
            ' Returns early because an empty list would make the IN () clause invalid SQL.
            If PKsPessoal.Count = 0 Then Return New List(Of String)
            ' The keys are joined into the SQL text. Blank and NULL NIFs are dropped, so the
            ' result can be shorter than the input and does not follow its order.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT NumContribuinte FROM Pessoal WHERE PK_Pessoal IN (" & String.Join(",", PKsPessoal.Select(Function(p) CInt(p))) & ") AND COALESCE(NumContribuinte, '') <> ''").
                Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList
        End Function

    End Class

End Namespace
