Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class BancosService

        ''' <summary>The DGT file numbers saved for the school's month, joined by ";"; "" when none.</summary>
        Public Function GetNumeroFicheiroDGT(IDEscola As Integer, Ano As Integer, Mes As Integer) As String
            ' Ordering by key returns the numbers in the order SaveNumeroFicheiroDGT inserted
            ' them. With no rows, String.Join gives "".
            Return String.Join(";", SQL.Q(SQL.BdItem.Pessoal, "SELECT Numero FROM NumeroFicheiroDGT WHERE FK_Escola = @e AND Ano = @a AND Mes = @m ORDER BY PK_NumeroFicheiroDGT",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        End Function

        ''' <summary>Replaces the DGT file numbers of the school's month.</summary>
        Public Sub SaveNumeroFicheiroDGT(IDEscola As Integer, Ano As Integer, Mes As Integer, Numeros As List(Of String), LogUtilizador As String)
            ' Every number of the month is deleted first, so the saved set becomes exactly the
            ' list. Blank entries are skipped, the others are trimmed, and repeats are inserted as
            ' given.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM NumeroFicheiroDGT WHERE FK_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            For Each n In Numeros.Where(Function(x) Trim(x) <> "")
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO NumeroFicheiroDGT (FK_Escola, Ano, Mes, Numero, UtilizadorLog) VALUES (@e, @a, @m, @n, @u)",
                      SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("n", Trim(n)), SQL.Parameter("u", LogUtilizador))
            Next
        End Sub

        ''' <summary>The saved bank file of the school's month; 0 when the month has none.</summary>
        Public Function DaIDFicheiroBanco(IDEscola As Integer, Ano As Integer, Mes As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FicheiroBanco FROM FicheiroBanco WHERE FK_Escola = @e AND Ano_Ficheiro = @a AND Mes_Ficheiro = @m",
                           SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            ' Only the first row is used. GravaRegistoFicheiroBanco's lookup before inserting
            ' keeps each school's month to one header.
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>
        ''' The bank file of the school's month with its lines and their current values in the salaries; when none is saved, one line
        ''' per worker of the month's saved salaries (ListaBancos names their banks), saved unless BloquearJanela.
        ''' </summary>
        Public Function DaFicheiroBanco(IDEscola As Integer, Ano As Integer, Mes As Integer, BloquearJanela As Boolean, ListaBancos As Dictionary(Of String, String), LogUtilizador As String) As DTOFicheiroBanco
            Dim f As New DTOFicheiroBanco(0, IDEscola, Ano, Mes, "", "", "", "", "", Nothing)
            ' When the month has no header the lookup gives 0, which selects no row and leads to
            ' building the file from the salaries.
            Dim cab = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FicheiroBanco WHERE PK_FicheiroBanco = @pk", SQL.Parameter("pk", DaIDFicheiroBanco(IDEscola, Ano, Mes)))
            If cab.Rows.Count = 0 Then
                f.Lista_Vencimentos = LinhasDosVencimentos(IDEscola, Ano, Mes, ListaBancos)
                ' With BloquearJanela the built lines are returned unsaved, with key 0. A month
                ' without salaries saves nothing, so a later load builds it again.
                If BloquearJanela OrElse f.Lista_Vencimentos.Count = 0 Then Return f
                ' The header starts with blank account data and today as the transfer date. Each
                ' line is saved as not manual, so it keeps its bank, leaves the header stamp
                ' alone, and gets its new key.
                f.PK_FicheiroBanco = GravaRegistoFicheiroBanco(0, IDEscola, Ano, Mes, "", "", "", "", Date.Today, LogUtilizador)
                f.Data_Transferencia = Date.Today.ToString("dd-MM-yyyy")
                For Each l In f.Lista_Vencimentos : GravaLinhaFicheiroBanco(f.PK_FicheiroBanco, l, False, LogUtilizador, LogUtilizador) : Next
                Return f
            End If
            Dim c = cab.Rows(0)
            f = New DTOFicheiroBanco(CInt(c("PK_FicheiroBanco")), IDEscola, Ano, Mes, c("NIB_Escola").ToString, c("IBAN_Escola").ToString, c("SWIFT_Escola").ToString,
                                     c("Referencia_Escola").ToString, If(IsDBNull(c("Data_Transferencia")), "", CDate(c("Data_Transferencia")).ToString("dd-MM-yyyy")), Nothing)
            ' Each column whose name matches a property is copied, converted to the property's
            ' type, and NULL columns are skipped. The _Atual values are not stored, so they stay
            ' at their defaults until the loop below.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM LinhaFicheiroBanco WHERE FK_FicheiroBanco = @pk ORDER BY Nome_Funcionario", SQL.Parameter("pk", f.PK_FicheiroBanco)).Rows
                Dim l As New DTOLinhaFicheiroBanco
                For Each p In GetType(DTOLinhaFicheiroBanco).GetProperties()
                    If r.Table.Columns.Contains(p.Name) AndAlso Not IsDBNull(r(p.Name)) Then p.SetValue(l, Convert.ChangeType(r(p.Name), p.PropertyType))
                Next
                f.Lista_Vencimentos.Add(l)
            Next
            ' The current salaries are matched to saved lines by worker. Workers paid now but
            ' absent from the saved file are not added. For example, a line saved with
            ' Valor_Receber 1500 whose salaries now total 1550 gets ValorReceber_Atual 1550 and
            ' keeps Valor_Receber 1500.
            For Each a In LinhasDosVencimentos(IDEscola, Ano, Mes, ListaBancos)
                Dim l = f.Lista_Vencimentos.Find(Function(x) x.FK_Pessoal = a.FK_Pessoal)
                If l IsNot Nothing Then l.ValorAbonos_Atual = a.Valor_Abonos : l.ValorDescontos_Atual = a.Valor_Descontos : l.ValorReceber_Atual = a.Valor_Receber
            Next
            Return f
        End Function

    End Class

End Namespace
