' Builds a one-sheet Excel workbook that lists employees and their descendants, one row per
' person, and keeps its bytes in _FicheiroExcelMedidata. CriaFicheiroExcelMedidata writes two rows
' of grouped headings and one row of 67 column titles. It then walks the keys in _LPK, taking each
' matching DTPessoal row and, after it, every DTDescendentes row with the same key. Each row after
' the grouped headings is built as a List(Of String) and passed to CriaLinhaFicheiroExcelMedidata,
' which turns positions 0 to 66 into cells and appends them to the shared page list. Cells are
' read by index, so the order of the Add calls decides which title each value sits under.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Imports ManageExcel
Imports ManageExcel.PretyXLS
Imports NPOI.SS.UserModel

Partial Public Class MenuFuncionariosMunicipios
    Inherits InovarMais.Core.Web.UserControlBase


    ''' <summary>
    ''' Both tables are read through Select filters, so DTPessoal needs a PK_Pessoal column and
    ''' DTDescendentes an FK_Pessoal column, both comparable with an integer. The date columns
    ''' tested against DBNull must also exist, because the DataRow indexer throws on an unknown
    ''' column name before any Try default applies.
    ''' </summary>
    Private Sub CriaFicheiroExcelMedidata(DTPessoal As DataTable, DTDescendentes As DataTable)

        ' laXls is used only at the end. Until then rows build up in Conteudo_FolhaExcel, one Cell
        ' array per spreadsheet row, in the order they are added.
        Dim laXls As New ManageExcel.PretyXLS
        Dim Conteudo_FolhaExcel As New List(Of Cell())

        ' Cabeçalho 1
        Dim L_LinhaCab1 As New List(Of Cell)
        ' The second argument across this row sums to 67 (1+7+16+3+3+3+18+6+10), which is the
        ' number of cells in every later row. Keep that total when a group's width changes here.
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell(" ", 1, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("CONTRIBUINTE", 7, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("DADOS BIOGRÁFICOS", 16, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("Subscrição CGA", 3, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("Subscrição SEG. SOCIAL", 3, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("Subscrição ADSE", 3, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("VENCIMENTOS", 18, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("ANTIGUIDADE", 6, 64, HorizontalAlignment.CENTER, 16))
        L_LinhaCab1.Add(New ManageExcel.PretyXLS.Cell("AGREGADO FAMILIAR", 10, 64, HorizontalAlignment.CENTER, 16))
        Conteudo_FolhaExcel.Add(L_LinhaCab1.ToArray)

        ' Cabeçalho 2
        Dim L_LinhaCab2 As New List(Of Cell)
        ' This row's second arguments also sum to 67 (1+7+2+6+4+4+3+3+3+2+6+5+3+2+2+4+4+4+2). The
        ' blank-text cells hold positions under the first row's groups and omit the final 12 that
        ' the titled cells pass.
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 1, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 7, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 2, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Informação Diversa", 6, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Situação na Entidade", 4, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("B.I/C.C.", 4, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 3, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 3, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 3, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 2, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Carreira e Vencimentos", 6, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Situação para IRS", 5, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Dados Bancários", 3, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell(" ", 2, 64, HorizontalAlignment.CENTER))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Datas de Admissão", 2, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Data de Mudança", 4, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Identificação do agregado familiar", 4, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Abono de família", 4, 64, HorizontalAlignment.CENTER, 12))
        L_LinhaCab2.Add(New ManageExcel.PretyXLS.Cell("Dados complementares", 2, 64, HorizontalAlignment.CENTER, 12))
        Conteudo_FolhaExcel.Add(L_LinhaCab2.ToArray)

        ' Cabeçalho 3
        Dim L_LinhaCab3 As New List(Of String)

        ' Linha todos os dados 
        L_LinhaCab3.Add("N_Func")
        ' This title list has 67 entries, indices 0 to 66. Index 12 is Sexo, 33 opens the
        ' VENCIMENTOS group (1+7+16+3+3+3) and 57 opens AGREGADO FAMILIAR, and the data rows must
        ' match these positions one for one.
        L_LinhaCab3.Add("NIF")

        L_LinhaCab3.Add("Nome")
        L_LinhaCab3.Add("Morada")
        L_LinhaCab3.Add("Cod.Postal")
        L_LinhaCab3.Add("Localidade")
        L_LinhaCab3.Add("Freguesia")
        L_LinhaCab3.Add("Tlm")
        L_LinhaCab3.Add("Nº.Inf.")
        L_LinhaCab3.Add("Recibos por Mail (S/N)")
        L_LinhaCab3.Add("Nome do Pai")
        L_LinhaCab3.Add("Nome da Mãe")

        L_LinhaCab3.Add("Sexo(M / F)")
        L_LinhaCab3.Add("Habilitações")
        L_LinhaCab3.Add("E-Mail")
        L_LinhaCab3.Add("NºSNS")
        L_LinhaCab3.Add("Situação")
        L_LinhaCab3.Add("Nº Apolice Seguro")
        L_LinhaCab3.Add("Trabalhador(S / N)")
        L_LinhaCab3.Add("Trabalhador Escola(S / N)")

        L_LinhaCab3.Add("NºCC")
        L_LinhaCab3.Add("Validade")
        L_LinhaCab3.Add("Nacionalid.")
        L_LinhaCab3.Add("Data Nasc.")
        L_LinhaCab3.Add("NºSubscritor")
        L_LinhaCab3.Add("Data Inscr.")
        L_LinhaCab3.Add("Validade")
        L_LinhaCab3.Add("NºSubscritor")
        L_LinhaCab3.Add("Data Inscr.")
        L_LinhaCab3.Add("Validade")
        L_LinhaCab3.Add("NºSubscritor")
        L_LinhaCab3.Add("Data Inscr.")
        L_LinhaCab3.Add("Validade")

        L_LinhaCab3.Add("Vinculo Unid.Organ.")
        L_LinhaCab3.Add("Activo(S / N)")
        L_LinhaCab3.Add("Tip.Cargo")
        L_LinhaCab3.Add("Carreira(Origem)")
        L_LinhaCab3.Add("Carreira(Cargo)")
        L_LinhaCab3.Add("Venc.Base")
        L_LinhaCab3.Add("Processa Sub.Natal (S/N)")
        L_LinhaCab3.Add("Processa Sub.Ferias (S/N)")
        L_LinhaCab3.Add("Estado Civil(S, C, D, V, U)")
        L_LinhaCab3.Add("Situação Actual")
        L_LinhaCab3.Add("Dois Titulares (S/N)")
        L_LinhaCab3.Add("Deficiente(S / N)")
        L_LinhaCab3.Add("Categoria")
        L_LinhaCab3.Add("Banco")
        L_LinhaCab3.Add("Dependencia")
        L_LinhaCab3.Add("Num.Conta / NIB")
        L_LinhaCab3.Add("Horário")
        L_LinhaCab3.Add("Limite Horas Extra")
        L_LinhaCab3.Add("1ª Data Admissão")
        L_LinhaCab3.Add("Admissão Func.Public")

        L_LinhaCab3.Add("Carreira")
        L_LinhaCab3.Add("Categoria")
        L_LinhaCab3.Add("Escalão")
        L_LinhaCab3.Add("Pos./Nivel")

        ' Titles 57 to 66 describe family members. Employee rows leave them empty except index 66,
        ' and descendant rows fill most of them.
        L_LinhaCab3.Add("Tipo de Agregado C-Conjuge D-Descendente O-Outros")
        L_LinhaCab3.Add("Nome")
        L_LinhaCab3.Add("NºContribuinte")
        L_LinhaCab3.Add("Data de Nascimento")
        L_LinhaCab3.Add("Dependente(S / N)")
        L_LinhaCab3.Add("Tem abono de família? (S/N)")
        L_LinhaCab3.Add("Deficiente? (S/N)")
        L_LinhaCab3.Add("Escalão de rendimentos (1 a 5)")
        L_LinhaCab3.Add("Escalão")
        L_LinhaCab3.Add("Pos/Nível")

        ' The title row goes through the same helper as the data rows but with Fonte 12, where
        ' data rows pass 10. After this, the same list is cleared and reused for each data row.
        Call CriaLinhaFicheiroExcelMedidata(L_LinhaCab3, Conteudo_FolhaExcel, 12)


        ' COM DADOS
        For Each PK As Integer In _LPK

            ' The filter is built by concatenating the integer key, so PK 42 gives "PK_Pessoal =
            ' 42". A key with no row adds nothing. Several rows with one key each produce an
            ' employee row followed by the full descendant list for that key. Rows appear in _LPK
            ' order.
            For Each DrPessoal As DataRow In DTPessoal.Select("PK_Pessoal = " & PK & "")

                ' Clearing resets positions to index 0 for the new row. Rows already passed on are
                ' not affected, because their cells were built from the strings and not from the
                ' list.
                L_LinhaCab3.Clear()

                ' NumeroSSDescontaCGA is used only when NumeroSS is blank after trimming, so "  "
                ' falls through but "0" does not. The result fills the NºSNS column at index 15.
                Dim NumeroSS As String = DrPessoal.Try("NumeroSS", "")
                If Trim(NumeroSS) = "" Then
                    NumeroSS = DrPessoal.Try("NumeroSSDescontaCGA", "")
                End If


                ' Each date string starts empty, so a DBNull column leaves its cell blank.
                ' Otherwise the value is formatted by To_ddmmyyyy_ZeroPadded.
                Dim DataValidadeIdentificacao As String = ""
                Dim DataNascimento As String = ""
                Dim DataValidadeCGA As String = ""
                Dim DataValidadeSS As String = ""
                Dim DataValidadeADSE As String = ""
                Dim DataAntiguidade As String = ""

                ' The DBNull test runs before Try, so a null date never becomes the 1900-01-01
                ' default passed to Try. It ends up as an empty cell instead.
                If Not DrPessoal("ValidadeIdentificacao") Is DBNull.Value Then
                    DataValidadeIdentificacao = DrPessoal.Try(Of DateTime)("ValidadeIdentificacao", New DateTime(1900, 1, 1)).To_ddmmyyyy_ZeroPadded()
                End If

                If Not DrPessoal("DataNascimento") Is DBNull.Value Then
                    DataNascimento = DrPessoal.Try(Of DateTime)("DataNascimento", New DateTime(1900, 1, 1)).To_ddmmyyyy_ZeroPadded
                End If

                If Not DrPessoal("DataValidadeCGA") Is DBNull.Value Then
                    DataValidadeCGA = DrPessoal.Try(Of DateTime)("DataValidadeCGA", New DateTime(1900, 1, 1)).To_ddmmyyyy_ZeroPadded
                End If

                If Not DrPessoal("DataValidadeSS") Is DBNull.Value Then
                    DataValidadeSS = DrPessoal.Try(Of DateTime)("DataValidadeSS", New DateTime(1900, 1, 1)).To_ddmmyyyy_ZeroPadded

                End If

                If Not DrPessoal("DataValidadeADSE") Is DBNull.Value Then
                    DataValidadeADSE = DrPessoal.Try(Of DateTime)("DataValidadeADSE", New DateTime(1900, 1, 1)).To_ddmmyyyy_ZeroPadded
                End If

                ' DataEntradaFuncaoPublica fills Admissão Func.Public at index 52. The 1ª Data
                ' Admissão column before it is written as an empty string.
                If Not DrPessoal("DataEntradaFuncaoPublica") Is DBNull.Value Then
                    DataAntiguidade = DrPessoal.Try(Of DateTime)("DataEntradaFuncaoPublica", New DateTime(1900, 1, 1)).To_ddmmyyyy_ZeroPadded
                End If


                Dim TitularesIRS As String = "N"
                ' Only a count above 1 marks two holders. For example, NumeroTitularesIRS 2 gives
                ' "S", while 1, 0 or the default 0 gives "N".
                If DrPessoal.Try("NumeroTitularesIRS", 0) > 1 Then
                    TitularesIRS = "S"
                End If

                ' CStr formats the Double with the current culture, so 1250.5 becomes "1250,5"
                ' under a Portuguese culture and "1250.5" under the invariant one. The 0.0 default
                ' gives "0".
                Dim VencimentoBase As String = CStr(DrPessoal.Try("VencimentoBase", 0.0))

                ' Indices 0 to 7 hold the CONTRIBUINTE group. Processo, NIF and
                ' CodigoFreguesiaResidencia pass "0" as their Try default, and the others pass an
                ' empty string.
                L_LinhaCab3.Add(DrPessoal.Try("Processo", "0"))
                L_LinhaCab3.Add(DrPessoal.Try("NIF", "0"))
                L_LinhaCab3.Add(DrPessoal.Try("Nome", ""))
                L_LinhaCab3.Add(DrPessoal.Try("Morada", ""))
                L_LinhaCab3.Add(DrPessoal.Try("CodigoPostal", ""))
                L_LinhaCab3.Add(DrPessoal.Try("LocalidadeCodigoPostal", ""))
                L_LinhaCab3.Add(DrPessoal.Try("CodigoFreguesiaResidencia", "0"))
                L_LinhaCab3.Add(DrPessoal.Try("Telem", ""))

                ' Indices 8 to 19 mix fixed values with row fields. "S" is written at 9 (receipts
                ' by mail) and at 19, the email goes at 14, and Vinculo is written at 16 under
                ' Situação and again later at 33.
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("S")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add(DrPessoal.Try("Sexo", ""))
                L_LinhaCab3.Add(DrPessoal.Try("Habilitacao", ""))
                L_LinhaCab3.Add(DrPessoal.Try("Email", ""))
                L_LinhaCab3.Add(NumeroSS)
                L_LinhaCab3.Add(DrPessoal.Try("Vinculo", ""))
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("S")


                ' Indices 20 to 32 hold the identity card number, its validity, nationality and
                ' birth date. Then come the CGA, Social Security and ADSE triples, each with a
                ' subscriber number, an empty registration date and a validity date.
                L_LinhaCab3.Add(DrPessoal.Try("NumeroIdentificacao", ""))
                L_LinhaCab3.Add(DataValidadeIdentificacao)
                L_LinhaCab3.Add(DrPessoal.Try("Nacionalidade", ""))
                L_LinhaCab3.Add(DataNascimento)
                L_LinhaCab3.Add(DrPessoal.Try("NCGA", ""))
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add(DataValidadeCGA)
                L_LinhaCab3.Add(DrPessoal.Try("NSS", ""))
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add(DataValidadeSS)
                L_LinhaCab3.Add(DrPessoal.Try("NADSE", ""))
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add(DataValidadeADSE)

                ' Indices 33 to 52 cover VENCIMENTOS and the first two ANTIGUIDADE columns.
                ' CategoriaProfissional fills both career columns 36 and 37, the base salary goes
                ' at 38, and the fixed texts "S", "Normal", "S", "S" and "A" fill the active, post
                ' type, Christmas, holiday and category columns.
                L_LinhaCab3.Add(DrPessoal.Try("Vinculo", ""))
                L_LinhaCab3.Add("S")
                L_LinhaCab3.Add("Normal")
                L_LinhaCab3.Add(DrPessoal.Try("CategoriaProfissional", ""))
                L_LinhaCab3.Add(DrPessoal.Try("CategoriaProfissional", ""))
                L_LinhaCab3.Add(VencimentoBase)
                L_LinhaCab3.Add("S")
                L_LinhaCab3.Add("S")
                ' Strings.Left keeps only the first character, so "Casado" gives "C" to match the
                ' one-letter codes in the column title. An empty value stays empty.
                L_LinhaCab3.Add(Strings.Left(DrPessoal.Try("EstadoCivil", ""), 1))
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add(TitularesIRS)
                ' DeclaranteDef goes under Deficiente(S / N) at index 44, with "N" as its Try
                ' default.
                L_LinhaCab3.Add(DrPessoal.Try("DeclaranteDef", "N"))
                L_LinhaCab3.Add("A")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                ' The IBAN is written under Num.Conta / NIB at index 48, after the empty Banco and
                ' Dependencia columns.
                L_LinhaCab3.Add(DrPessoal.Try("IBAN", ""))
                L_LinhaCab3.Add(DrPessoal.Try("Horario", "0"))
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add(DataAntiguidade)


                ' Indices 53 to 65 stay empty on employee rows. They are the four Data de Mudança
                ' columns and nine of the family columns that only descendant rows use.
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")


                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")
                L_LinhaCab3.Add("")

                ' Nivel is the 67th value, index 66, and sits under the last title, Pos/Nível.
                L_LinhaCab3.Add(DrPessoal.Try("Nivel", "")) ' Pos/Nivel 1

                ' The employee row is appended before its descendants, so they appear directly
                ' beneath it in the sheet.
                Call CriaLinhaFicheiroExcelMedidata(L_LinhaCab3, Conteudo_FolhaExcel, 10)

                ' Descendentes
                For Each DrDescendente As DataRow In DTDescendentes.Select("FK_Pessoal = " & PK & "")

                    ' Descendants are matched by FK_Pessoal against the loop key PK, so every
                    ' employee row sharing that key repeats the same descendants. Their order is
                    ' whatever Select returns.
                    L_LinhaCab3.Clear()

                    Dim DescendenteDataNascimento As String = ""


                    ' A null birth date leaves the cell empty, the same way as the employee dates.
                    If Not DrDescendente("DataNascimento") Is DBNull.Value Then
                        DescendenteDataNascimento = DrDescendente.Try(Of DateTime)("DataNascimento", New DateTime(1900, 1, 1)).To_ddmmyyyy_ZeroPadded
                    End If

                    Dim AbonoFamilia As String = "N"
                    Dim Deficiente As String = "N"
                    Dim EscalaoAbonoFamilia As String = ""

                    ' Both flags are read as Boolean with False as the default. The cell is "S"
                    ' only when Try yields True and "N" otherwise, never blank.
                    If DrDescendente.Try(Of Boolean)("AbonoFamilia", False) Then
                        AbonoFamilia = "S"
                    End If
                    If DrDescendente.Try(Of Boolean)("Deficiente", False) Then
                        Deficiente = "S"
                    End If
                    ' The bracket is read from the parent employee row, not the descendant, so all
                    ' descendants of one employee get the same value. A value of 0 or below leaves
                    ' the cell blank, and 3 gives "3".
                    If DrPessoal.Try("EscalaoAbonoFamilia", 0) > 0 Then
                        EscalaoAbonoFamilia = CStr(DrPessoal.Try("EscalaoAbonoFamilia", 0))
                    End If

                    ' The descendant row repeats the employee's Processo and NIF at indices 0 and
                    ' 1, with the same Try defaults as the employee row.
                    L_LinhaCab3.Add(DrPessoal.Try("Processo", "0"))
                    L_LinhaCab3.Add(DrPessoal.Try("NIF", "0"))

                    ' Exactly 55 empty strings follow (18+13+16+4+4), filling indices 2 to 56. One
                    ' extra or missing entry shifts every family value to the wrong column. A
                    ' total below 67 makes CriaLinhaFicheiroExcelMedidata throw.
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")

                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")

                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")

                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")

                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")


                    ' Indices 57 to 66 hold type "D", the descendant's name and birth date, the
                    ' abono and disability flags and the income bracket. NºContribuinte,
                    ' Dependente, Escalão and Pos/Nível are left empty.
                    L_LinhaCab3.Add("D")
                    L_LinhaCab3.Add(DrDescendente.Try("NomeDescendente", ""))
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add(DescendenteDataNascimento)
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add(AbonoFamilia)
                    L_LinhaCab3.Add(Deficiente)
                    L_LinhaCab3.Add(EscalaoAbonoFamilia)
                    L_LinhaCab3.Add("")
                    L_LinhaCab3.Add("")

                    Call CriaLinhaFicheiroExcelMedidata(L_LinhaCab3, Conteudo_FolhaExcel, 10)

                Next

            Next
        Next

        ' The workbook is built only after every row is collected. All of Conteudo_FolhaExcel goes
        ' into one sheet named Modelo_V1, with the 12, 0, 0 arguments passed as given.
        laXls.AddSheet(Conteudo_FolhaExcel, "Modelo_V1", 12, 0, 0)
        ' The bytes are stored in the field, not returned, and each call replaces whatever an
        ' earlier call left there.
        Me._FicheiroExcelMedidata = laXls.AsByteArray()

    End Sub

    ''' <summary>
    ''' Turns the first 67 strings of L into cells that share the arguments 1 and 64, centred
    ''' alignment and the given Fonte, then appends them to lPagina as one row. L must hold at least
    ''' 67 items, because a shorter list makes the indexer throw ArgumentOutOfRangeException, and
    ''' items after index 66 are ignored.
    ''' </summary>
    Private Sub CriaLinhaFicheiroExcelMedidata(L As List(Of String), lPagina As List(Of PretyXLS.Cell()), Fonte As Integer)

        Dim LinhaTrabalhadorInovar As New List(Of Cell)

        ' Cells are created in index order, so each value's position in L is its spreadsheet
        ' column. For example, on employee rows L(38) holds the base salary.
        LinhaTrabalhadorInovar.Add(New Cell(L(0), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(1), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(2), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(3), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(4), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(5), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(6), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(7), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(8), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(9), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(10), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(11), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(12), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(13), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(14), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(15), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(16), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(17), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(18), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(19), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(20), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(21), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(22), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(23), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(24), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(25), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(26), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(27), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(28), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(29), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(30), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(31), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(32), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(33), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(34), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(35), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(36), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(37), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(38), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(39), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(40), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(41), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(42), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(43), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(44), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(45), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(46), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(47), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(48), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(49), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(50), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(51), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(52), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(53), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(54), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(55), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(56), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(57), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(58), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(59), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(60), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(61), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(62), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(63), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(64), 1, 64, HorizontalAlignment.CENTER, Fonte))
        LinhaTrabalhadorInovar.Add(New Cell(L(65), 1, 64, HorizontalAlignment.CENTER, Fonte))

        LinhaTrabalhadorInovar.Add(New Cell(L(66), 1, 64, HorizontalAlignment.CENTER, Fonte))
        ' The array goes onto the end of lPagina, so rows appear in the sheet in the order the
        ' calls are made.
        lPagina.Add(LinhaTrabalhadorInovar.ToArray)

    End Sub


End Class
