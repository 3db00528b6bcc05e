Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>
        ''' A Portuguese tax number: nine digits whose last one is the check digit of the first eight
        ''' (weights 9 to 2, modulo 11; a remainder of 0 or 1 gives 0, otherwise 11 less the remainder).
        ''' </summary>
        Public Shared Function ValidaNIF(nif As Integer) As Boolean
            Dim s = CStr(nif)
            If nif <= 0 OrElse s.Length <> 9 Then Return False
            Dim soma = 0
            For i = 0 To 7
                soma += CInt(CStr(s(i))) * (9 - i)
            Next
            Dim resto = soma Mod 11
            Return CInt(CStr(s(8))) = If(resto < 2, 0, 11 - resto)
        End Function

        ''' <summary>The postal code with key id (Misi.T_Codigos_Postais); empty parts when there is none.</summary>
        Public Function DaDadosCodigoPostal(id As Integer) As DALDTOs.DTOCodigoPostal
            Dim cp As New DALDTOs.DTOCodigoPostal
            Dim dt = SQL.Q(SQL.BdItem.Misi, "SELECT Id_Codigo_Postal, Codigo, CP3, Localidade FROM T_Codigos_Postais WHERE Id_Codigo_Postal = @id", SQL.Parameter("id", id))
            If dt.Rows.Count > 0 Then
                Dim r = dt.Rows(0)
                cp.ID = CInt(r("Id_Codigo_Postal"))
                cp.CP4 = TryGetValue(Of String)(r("Codigo"), "")
                cp.CP3 = TryGetValue(Of String)(r("CP3"), "")
                cp.Localidade = TryGetValue(Of String)(r("Localidade"), "")
            End If
            Return cp
        End Function

        ''' <summary>
        ''' Looks a postal code up by its first part and, when given, its second part and locality.
        ''' Returns {key, CP4, CP3, locality} of the first match, or an empty list when none matches.
        ''' </summary>
        Public Function ValidaCodigoPostal(cp4 As String, cp3 As String, localidade As String) As List(Of String)
            Dim res As New List(Of String)
            If Trim(cp4) = "" Then Return res
            Dim dt = SQL.Q(SQL.BdItem.Misi,
                           "SELECT Id_Codigo_Postal, Codigo, CP3, Localidade FROM T_Codigos_Postais WHERE Codigo = @cp4" &
                           " AND (@cp3 = '' OR CP3 = @cp3) AND (@loc = '' OR Localidade = @loc) ORDER BY CP3, Id_Codigo_Postal LIMIT 1",
                           SQL.Parameter("cp4", Trim(cp4)), SQL.Parameter("cp3", Trim(cp3)), SQL.Parameter("loc", Trim(localidade)))
            If dt.Rows.Count = 0 Then Return res
            Dim r = dt.Rows(0)
            res.Add(CStr(r("Id_Codigo_Postal")))
            res.Add(TryGetValue(Of String)(r("Codigo"), ""))
            res.Add(TryGetValue(Of String)(r("CP3"), ""))
            res.Add(TryGetValue(Of String)(r("Localidade"), ""))
            Return res
        End Function

        ''' <summary>The value converted to T, or valorDefeito when it is Nothing, DBNull or does not convert.</summary>
        Public Function TryGetValue(Of T)(valor As Object, valorDefeito As T) As T
            If valor Is Nothing OrElse IsDBNull(valor) Then Return valorDefeito
            Try
                Return CType(Convert.ChangeType(valor, GetType(T)), T)
            Catch ex As Exception
                Return valorDefeito
            End Try
        End Function

        ''' <summary>
        ''' The key and text columns of a table for a combo box, read through the SubSonic provider
        ''' of that name; filtro is an optional WHERE condition written by the caller, ordem the sort column.
        ''' </summary>
        Public Function PreencheDSComboBoxes(provider As String, tabela As String, colunaValor As String, colunaTexto As String, filtro As String, ordem As String) As DataSet
            Dim sqlText = "SELECT `" & colunaValor & "`, `" & colunaTexto & "` FROM `" & tabela & "`"
            If Trim(filtro) <> "" Then sqlText &= " WHERE " & filtro
            If Trim(ordem) <> "" Then sqlText &= " ORDER BY `" & ordem & "`"
            Return SubSonic.DataService.GetDataSet(provider, sqlText)
        End Function

        ''' <summary>The official code (DDCCFF) of the parish with key id; "" when there is none.</summary>
        Public Function DaCodFreguesia_Pessoal(id As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Codigo FROM Me_Freguesia WHERE Pk_MEFreguesia = @id", SQL.Parameter("id", id))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>The key of the parish with that official code; 0 when there is none.</summary>
        Public Function DaIDFreguesia_Pessoal(codigo As String) As Integer
            Return DaID("SELECT Pk_MEFreguesia FROM Me_Freguesia WHERE Codigo = @c", codigo)
        End Function

        ''' <summary>The key of the municipality with that official code (DDCC); 0 when there is none.</summary>
        Public Function DaIDConcelho_Pessoal(codigo As String) As Integer
            Return DaID("SELECT Pk_MEConcelho FROM Me_Concelho WHERE Codigo = @c", codigo)
        End Function

        ''' <summary>The key of the district with that official code (DD); 0 when there is none.</summary>
        Public Function DaIDDistrito_Pessoal(codigo As String) As Integer
            Return DaID("SELECT Pk_MEDistrito FROM Me_Distrito WHERE Codigo = @c", codigo)
        End Function

        Private Function DaID(sqlText As String, codigo As String) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, sqlText, SQL.Parameter("c", Trim(codigo)))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>True when the text is one e-mail address (name@domain.tld).</summary>
        Public Function EmailValido(email As String) As Boolean
            Return Text.RegularExpressions.Regex.IsMatch(Trim(If(email, "")), "^[^@\s;,]+@[^@\s;,]+\.[^@\s;,]+$")
        End Function

        ''' <summary>Saves whether an executive's absences need prior authorisation (Config.AutorizacaoFaltasExecutivo).</summary>
        Public Sub GravaConfigAutorizacaoFaltasExecutivo(autorizacao As Boolean)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET AutorizacaoFaltasExecutivo = @a WHERE Pk_Config = 1", SQL.Parameter("a", autorizacao))
        End Sub

        ''' <summary>
        ''' The list as the body of an SQL IN: "(1, 2, 3)", each item between aspa (e.g. "'" for text,
        ''' doubled inside). An empty list gives an empty set, so IN matches nothing and NOT IN everything.
        ''' </summary>
        Public Shared Function BuildIN(Of T)(valores As IEnumerable(Of T), aspa As String) As String
            Dim itens = valores.Select(Function(v) aspa & If(aspa = "", CStr(CObj(v)), Replace(CStr(CObj(v)), aspa, aspa & aspa)) & aspa).ToList()
            If itens.Count = 0 Then Return "(SELECT NULL FROM DUAL WHERE 1 = 0)"
            Return "(" & String.Join(", ", itens) & ")"
        End Function

    End Class

End Namespace
