Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class DescontosService

        ''' <summary>Every deduction of the Descontos table.</summary>
        Public Function DaListaDescontos() As List(Of DTODescontos)
            ' Lists all deductions in key order with their abbreviation, description, value type
            ' and value only. Address and account fields are left unset; DescontoDe fills them.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos ORDER BY PK_Desconto", SQL.EmptyParam).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTODescontos With {.PK_Desconto = CInt(r("PK_Desconto")), .Abreviatura = VencimentosService.Texto(r("Desconto")), .Desconto = VencimentosService.Texto(r("Descricao")),
                                                           .TipoDesconto = VencimentosService.DescontoDaLinha(r).Tipo_Desconto, .Valor_Descontar = VencimentosService.Numero(r("ValorDescontar"))}).ToList()
        End Function

        ''' <summary>How a deduction's value is given: a percentage (P) or a fixed value (V).</summary>
        Public NotInheritable Class TipoDesconto
            ''' <summary>
            ''' The code written for the way, "P" or "V", as combos and the Tipo columns hold it.
            ''' </summary>
            Public ReadOnly Property Id As String
            Public ReadOnly Property Descricao As String
            ''' <summary>
            ''' The constructor is private, so Percentagem and Valor are the only instances.
            ''' </summary>
            Private Sub New(Id As String, Descricao As String)
                Me.Id = Id : Me.Descricao = Descricao
            End Sub
            Public Shared ReadOnly Percentagem As New TipoDesconto("P", "Percentagem")
            Public Shared ReadOnly Valor As New TipoDesconto("V", "Valor")
        End Class

        ''' <summary>The two ways as a table for a combo, with the column names given.</summary>
        Public Shared Function GetTiposDesconto(ColunaID As String, ColunaDescricao As String) As DataTable
            ' The caller names the columns so the table matches the combo's bindings. The rows
            ' come as P/Percentagem then V/Valor.
            Dim dt As New DataTable
            dt.Columns.Add(ColunaID, GetType(String))
            dt.Columns.Add(ColunaDescricao, GetType(String))
            For Each t In {TipoDesconto.Percentagem, TipoDesconto.Valor}
                dt.Rows.Add(t.Id, t.Descricao)
            Next
            Return dt
        End Function

        ''' <summary>A deduction and the entity it is paid to, from its row of Descontos.</summary>
        Friend Shared Function DescontoDe(r As DataRow) As DTODescontos
            ' Maps a full Descontos row, including the address and accounting fields.
            ' CasasArredondar defaults to 2 when it is NULL, and FK_CodigoPostal becomes the text
            ' of its integer.
            Return New DTODescontos With {.PK_Desconto = CInt(r("PK_Desconto")), .Abreviatura = VencimentosService.Texto(r("Desconto")), .Desconto = VencimentosService.Texto(r("Descricao")),
                .TipoDesconto = VencimentosService.DescontoDaLinha(r).Tipo_Desconto, .Valor_Descontar = VencimentosService.Numero(r("ValorDescontar")), .Desconta_ValorPerc = VencimentosService.Texto(r("DescontaValorPerc")),
                .Casas_Arredondar = If(IsDBNull(r("CasasArredondar")), 2, CInt(r("CasasArredondar"))), .Morada = VencimentosService.Texto(r("Morada")), .Morada2 = VencimentosService.Texto(r("Morada2")),
                .Codigo_Postal = VencimentosService.Texto(r("Codigo_Postal")), .FK_CodigoPostal = CStr(VencimentosService.Inteiro(r("FK_CodigoPostal"))), .Email = VencimentosService.Texto(r("Email")),
                .NumCF = VencimentosService.Texto(r("NumCF")), .NumConta = VencimentosService.Texto(r("NumConta")), ._BICSwift = VencimentosService.Texto(r("BICSwift")),
                ._ClassifPOC_D = VencimentosService.Texto(r("ClassifPOC_D")), ._ClassifPOC_ND = VencimentosService.Texto(r("ClassifPOC_ND")), .Grupo = VencimentosService.Texto(r("Grupo"))}
        End Function

        ''' <summary>Whether another deduction has the abbreviation; with an insurer (1) or union (2) screen, only among the insurers (type 6) or the unions (type 7).</summary>
        Public Function VerificaJaExisteDesconto(PK_Desconto As Integer, Abreviatura As String, Optional TipoEcra As Integer = 0) As Boolean
            ' The check trims and ignores case, so " adse " matches "ADSE", and it leaves out the
            ' deduction's own key. With TipoEcra 0 the clause @ecra = 0 turns off the type filter.
            ' TipoEcra 1 compares with type 6, and any other value compares with type 7, for
            ' example 2 gives 7.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM Descontos WHERE PK_Desconto <> @pk AND UPPER(TRIM(Desconto)) = UPPER(TRIM(@ab)) AND (@ecra = 0 OR Tipo = @tipo)",
                              SQL.Parameter("pk", PK_Desconto), SQL.Parameter("ab", Abreviatura), SQL.Parameter("ecra", TipoEcra), SQL.Parameter("tipo", If(TipoEcra = 1, 6, 7))).Rows(0)(0)) > 0
        End Function

        ''' <summary>Saves a deduction and its entity; a new one (key 0) takes its key.</summary>
        Public Sub GravaDesconto(D As DTODescontos, LogUtilizadorIP As String)
            ' One parameter array serves both the INSERT and the UPDATE. A postal code key that is
            ' not numeric is stored as 0.
            Dim ps = {SQL.Parameter("pk", D.PK_Desconto), SQL.Parameter("ab", D.Abreviatura), SQL.Parameter("de", D.Desconto), SQL.Parameter("tipo", D.TipoDesconto),
                      SQL.Parameter("vp", D.Desconta_ValorPerc), SQL.Parameter("valor", D.Valor_Descontar), SQL.Parameter("casas", D.Casas_Arredondar), SQL.Parameter("mo", D.Morada),
                      SQL.Parameter("mo2", D.Morada2), SQL.Parameter("cp", D.Codigo_Postal), SQL.Parameter("fkcp", If(IsNumeric(D.FK_CodigoPostal), CInt(D.FK_CodigoPostal), 0)),
                      SQL.Parameter("email", D.Email), SQL.Parameter("nif", D.NumCF), SQL.Parameter("conta", D.NumConta), SQL.Parameter("bic", D._BICSwift),
                      SQL.Parameter("pocd", D._ClassifPOC_D), SQL.Parameter("pocnd", D._ClassifPOC_ND), SQL.Parameter("grupo", D.Grupo)}
            ' The same @tipo value goes into both TipoDesconto and Tipo.
            Const Valores = "Desconto = @ab, Descricao = @de, TipoDesconto = @tipo, Tipo = @tipo, DescontaValorPerc = @vp, ValorDescontar = @valor, CasasArredondar = @casas, Morada = @mo, Morada2 = @mo2, " &
                            "Codigo_Postal = @cp, FK_CodigoPostal = @fkcp, Email = @email, NumCF = @nif, NumConta = @conta, BICSwift = @bic, ClassifPOC_D = @pocd, ClassifPOC_ND = @pocnd, Grupo = @grupo"
            ' Key 0 means a new deduction. The key generated by LAST_INSERT_ID is written back
            ' into D, so the caller holds it after the call.
            If D.PK_Desconto = 0 Then
                D.PK_Desconto = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Descontos SET " & Valores & "; SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
            Else
                ' An existing deduction gets every column rewritten from D, blanks included.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Descontos SET " & Valores & " WHERE PK_Desconto = @pk", ps)
            End If
        End Sub

        ''' <summary>Gives the staff who have the deduction its abbreviation and its way and value.</summary>
        Public Sub AtualizaTipoDescontoPessoal(PK_Desconto As Integer, Abreviatura As String, ValorPerc As String, Valor As Double, LogUtilizadorIP As String)
            ' Changes every PessoalDescontos row of this deduction at once, whatever the staff
            ' member.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos SET AbreviaturaDesconto = @ab, Tipo_ValorPercentagem = @vp, Valor_Percentagem = @v WHERE FK_Desconto = @pk",
                  SQL.Parameter("ab", Abreviatura), SQL.Parameter("vp", ValorPerc), SQL.Parameter("v", Valor), SQL.Parameter("pk", PK_Desconto))
        End Sub

        ''' <summary>A deduction can be deleted while no staff member has it and no salary holds it.</summary>
        Public Function VerificaPodeApagarDesconto(PK_Desconto As Integer) As Boolean
            ' Adds the staff count and the salary count for the deduction, so a total of 0 means
            ' neither table refers to it.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT (SELECT COUNT(*) FROM PessoalDescontos WHERE FK_Desconto = @pk) + (SELECT COUNT(*) FROM VencimentosDescontos WHERE FK_Desconto = @pk)",
                              SQL.Parameter("pk", PK_Desconto)).Rows(0)(0)) = 0
        End Function

        ''' <summary>
        ''' Deletes without checking references itself; VerificaPodeApagarDesconto is the check for
        ''' that.
        ''' </summary>
        Public Sub ApagaDesconto(PK_Desconto As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Descontos WHERE PK_Desconto = @pk", SQL.Parameter("pk", PK_Desconto))
        End Sub

        ''' <summary>
        ''' Every deduction of every staff member, for JConfigDescontos: that screen shows the process
        ''' number in FK_TaxaSS, the name in DescricaoDesconto and whether the person teaches in
        ''' ADSE_Obrigatoria; the limit date as dd-mm-aaaa.
        ''' </summary>
        Public Function GetListaPessoalDescontosParaConfigurar(MultiMoeda As Boolean) As List(Of DTOPessoalDescontos)
            ' The inner joins drop deduction rows whose staff member or deduction is missing. The
            ' DTO constructor takes its arguments by position, so they must follow its parameter
            ' order: Tipo goes as text, Data_Limite as dd-MM-yyyy text or "", and
            ' _RecebeMultiMoeda as a flag set when it is nonzero.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT pd.*, p.Numproc, p.Nome, p.Docente, d.Desconto, d.Tipo FROM PessoalDescontos pd JOIN Pessoal p ON p.PK_Pessoal = pd.IDFuncionario " &
                         "JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto ORDER BY p.Nome, d.Desconto", SQL.EmptyParam).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOPessoalDescontos(CInt(r("Pk_PessoalDescontos")), CInt(r("IDFuncionario")), CInt(r("FK_Desconto")), CStr(VencimentosService.Inteiro(r("Tipo"))),
                                                            VencimentosService.Texto(r("Desconto")), VencimentosService.Texto(r("Nome")), VencimentosService.Texto(r("NumBeneficiario")),
                                                            VencimentosService.Inteiro(r("Numproc")), VencimentosService.EDocente(r("Docente")), VencimentosService.Numero(r("Valor_Percentagem")),
                                                            If(IsDBNull(r("Data_Limite")), "", CDate(r("Data_Limite")).ToString("dd-MM-yyyy")), VencimentosService.Texto(r("Tipo_ValorPercentagem")),
                                                            VencimentosService.Inteiro(r("_RecebeMultiMoeda")) <> 0, VencimentosService.Numero(r("_ValorMultiMoeda")), VencimentosService.Texto(r("_ObservacoesDesconto")), Nothing)).ToList()
        End Function

    End Class

End Namespace
