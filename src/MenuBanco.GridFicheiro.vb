' Fills the MenuBanco bank-file grid from a list of bank-file lines and totals what ends up shown.
' PreencheGridFicheiro clears the grid and DictFF, then filters each line twice: first by the
' funding source picked in cmbFF, then by bank code. It adds one row per kept line, stores the
' line's DTO in the row's Tag, and records the funding source it meets in DictFF. CalculaTotais
' reads those Tags back from the grid rows, so its totals cover only rows that passed both
' filters, and then calls PreencheValoresFolhasVencimentos. Funding-source codes come from
' FFService and UtilVencimentosService for the year in cmbAno, and for GetFF_123 also the month in
' cmbMes.
Imports System.Drawing
Imports InovarMais.Core.Ext
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarServices.GLOBAL_.FFService
Imports InovarServices.EnumsGlobais.ENUM_RH
Imports Pessoal.PrincipalViewPessoal
Imports Pessoal.MenuBancoHelper


Partial Public Class MenuBanco
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call. CodBanco "-99999" takes lines from every bank,
    ''' and any other value is compared with the bank code in the NIB or IBAN. PreencherTotais lets
    ''' a caller refill the grid without recomputing the total text boxes.
    ''' </summary>
    Private Sub PreencheGridFicheiro(ByVal CodBanco As String, ByVal PreencherTotais As Boolean,
                                     ByVal LinhasFich As List(Of DTOLinhaFicheiroBanco))

        Cursor = Cursors.WaitCursor

        DGBancos.Clear()

        ' Cleared together with the grid so that DictFF only lists sources of rows added by this
        ' call.
        DictFF.Clear()

        ' Stays 0 when cmbFF has no selection.
        Dim Fonte_Financiamento As Integer = 0

        If cmbFF.SelectedItem IsNot Nothing Then Fonte_Financiamento = cmbFF.SelectedValue

        For Each LinhaB In LinhasFich
            ' Negative filter values mean "all but one source", and they use the same numbers as
            ' the combined DictFF keys below. -1 drops lines whose source text contains the
            ' GetFF_123 code, leaving GetFF_111, GetFF242 and their "/" combination. -2 drops
            ' GetFF242, leaving GetFF_111, GetFF_123 and their combination. -3 drops GetFF_111.
            ' InStr with CompareMethod.Text ignores case and returns 0 when the code is not found.
            Select Case Fonte_Financiamento
                Case -1
                    If InStr(LinhaB.Fonte_Financiamento, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), CompareMethod.Text) <> 0 Then Continue For
                Case -2
                    If InStr(LinhaB.Fonte_Financiamento, UtilVencimentosService.GetFF242(cmbAno.SelectedValue), CompareMethod.Text) <> 0 Then Continue For
                Case -3
                    If InStr(LinhaB.Fonte_Financiamento, FFService.GetFF_111(cmbAno.SelectedValue, ""), CompareMethod.Text) <> 0 Then Continue For
                ' A filter equal to a single source code keeps every line whose source text
                ' contains it, so combined "a/b" lines also show under each of their parts. A
                ' filter value that matches no case leaves the line unfiltered.
                Case FFService.GetFF_111(cmbAno.SelectedValue, "")
                    If InStr(LinhaB.Fonte_Financiamento, FFService.GetFF_111(cmbAno.SelectedValue, ""), CompareMethod.Text) = Nothing Then Continue For
                Case UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If InStr(LinhaB.Fonte_Financiamento, UtilVencimentosService.GetFF242(cmbAno.SelectedValue), CompareMethod.Text) = Nothing Then Continue For
                Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                    If InStr(LinhaB.Fonte_Financiamento, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), CompareMethod.Text) = Nothing Then Continue For
            End Select

            ' Both branches build the row and register DictFF entries the same way, so a change to
            ' one must be repeated in the other.
            If CodBanco = "-99999" Then

                ' 2015-01-19 - Acrescentado IBAN 

                DGBancos.Rows.Add(LinhaB.Numero_Processo, LinhaB.Nome_Funcionario, LinhaB._IBANFuncionario,
                                  LinhaB._BICSWIFTFuncionario, LinhaB.Fonte_Financiamento, LinhaB.Valor_Abonos,
                                  LinhaB.Valor_Descontos, LinhaB.Valor_Receber, " ")

                ' The row just added is fetched so its cells can be styled and tagged.
                Dim R = LastRow(DGBancos)

                ' A red cell marks a value stored in the file line that differs from its current
                ' (_Atual) value. For example, Valor_Receber 850 against ValorReceber_Atual 870
                ' turns only the receive cell red.
                If LinhaB.Valor_Abonos <> LinhaB.ValorAbonos_Atual Then R.Cells(dgtTotalAbonos.Name).Style.ForeColor = Color.Red
                If LinhaB.Valor_Descontos <> LinhaB.ValorDescontos_Atual Then R.Cells(dgtTotalDescontos.Name).Style.ForeColor = Color.Red
                If LinhaB.Valor_Receber <> LinhaB.ValorReceber_Atual Then R.Cells(dgtTotalReceber.Name).Style.ForeColor = Color.Red

                ' CalculaTotais casts every row's Tag back to DTOLinhaFicheiroBanco, so each row
                ' added must carry one.
                R.Tag = LinhaB


                ' Adiciona os ff´s ao Dictionary
                Select Case LinhaB.Fonte_Financiamento

                    ' Single-source codes are keyed by themselves, with the code as display value.
                    ' The three "/" combinations get fixed keys: -1 for 111/242, -2 for 111/123
                    ' and -3 for 123/242. The ContainsKey checks stop Dictionary.Add from throwing
                    ' when many lines share a source. A source string in any other form, such as
                    ' the reverse order "242/111", adds nothing.
                    Case FFService.GetFF_111(cmbAno.SelectedValue, "")

                        If Not DictFF.ContainsKey(FFService.GetFF_111(cmbAno.SelectedValue, "")) Then _
                        DictFF.Add(FFService.GetFF_111(cmbAno.SelectedValue, ""), FFService.GetFF_111(cmbAno.SelectedValue, ""))

                    Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                        If Not DictFF.ContainsKey(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")) Then _
                        DictFF.Add(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""),
                                   FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))

                    Case UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                        If Not DictFF.ContainsKey(UtilVencimentosService.GetFF242(cmbAno.SelectedValue)) Then _
                        DictFF.Add(UtilVencimentosService.GetFF242(cmbAno.SelectedValue),
                                   UtilVencimentosService.GetFF242(cmbAno.SelectedValue))

                    Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                        If Not DictFF.ContainsKey(-1) Then _
                        DictFF.Add(-1, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))

                    Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                        If Not DictFF.ContainsKey(-2) Then _
                        DictFF.Add(-2, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))

                    Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                        If Not DictFF.ContainsKey(-3) Then _
                        DictFF.Add(-3, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))

                End Select

            ElseIf Mid(Trim(LinhaB.NIB_Funcionario), 1, 4) = CodBanco OrElse Mid(Trim(LinhaB._IBANFuncionario), 5, 4) = CodBanco Then
                ' Reached when the first four characters of the trimmed NIB, or characters 5 to 8
                ' of the trimmed IBAN, equal CodBanco. For an IBAN "PT501234…", Mid(…, 5, 4) skips
                ' the country code and check digits and yields "1234".
                DGBancos.Rows.Add(LinhaB.Numero_Processo, LinhaB.Nome_Funcionario, LinhaB._IBANFuncionario,
                                  LinhaB._BICSWIFTFuncionario, LinhaB.Fonte_Financiamento, LinhaB.Valor_Abonos,
                                  LinhaB.Valor_Descontos, LinhaB.Valor_Receber, " ")

                Dim R = LastRow(DGBancos)

                ' Same mismatch highlighting as in the all-banks branch.
                If LinhaB.Valor_Abonos <> LinhaB.ValorAbonos_Atual Then R.Cells(dgtTotalAbonos.Name).Style.ForeColor = Color.Red
                If LinhaB.Valor_Descontos <> LinhaB.ValorDescontos_Atual Then R.Cells(dgtTotalDescontos.Name).Style.ForeColor = Color.Red
                If LinhaB.Valor_Receber <> LinhaB.ValorReceber_Atual Then R.Cells(dgtTotalReceber.Name).Style.ForeColor = Color.Red

                R.Tag = LinhaB

                ' Adiciona os ff´s ao Dictionary
                Select Case LinhaB.Fonte_Financiamento

                    ' Same DictFF registration as in the all-banks branch, including the -1, -2
                    ' and -3 keys for combined sources.
                    Case FFService.GetFF_111(cmbAno.SelectedValue, "")

                        If Not DictFF.ContainsKey(FFService.GetFF_111(cmbAno.SelectedValue, "")) Then _
                        DictFF.Add(FFService.GetFF_111(cmbAno.SelectedValue, ""), FFService.GetFF_111(cmbAno.SelectedValue, ""))

                    Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                        If Not DictFF.ContainsKey(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")) Then _
                        DictFF.Add(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""),
                                   FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))

                    Case UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                        If Not DictFF.ContainsKey(UtilVencimentosService.GetFF242(cmbAno.SelectedValue)) Then _
                        DictFF.Add(UtilVencimentosService.GetFF242(cmbAno.SelectedValue),
                                   UtilVencimentosService.GetFF242(cmbAno.SelectedValue))

                    Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                        If Not DictFF.ContainsKey(-1) Then _
                        DictFF.Add(-1, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))

                    Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                        If Not DictFF.ContainsKey(-2) Then _
                        DictFF.Add(-2, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))

                    Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                        If Not DictFF.ContainsKey(-3) Then _
                        DictFF.Add(-3, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))

                End Select
            End If

        Next

        ' Totals are taken from the grid rows, not from LinhasFich, so they reflect both filters
        ' above.
        If PreencherTotais Then CalculaTotais()

        ' Restored only after the grid and any totals are done.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sums abonos, descontos and amount to receive per funding source (111, 123, 242) and overall,
    ''' using each grid row's Tag DTO. It must run after the grid is filled. A row whose Tag is
    ''' Nothing makes L Nothing, and reading its fields then throws NullReferenceException.
    ''' </summary>
    Private Sub CalculaTotais()

        Dim TotalAbonos111 As Double = 0
        Dim TotalDescontos111 As Double = 0
        Dim TotalReceber111 As Double = 0

        Dim TotalAbonos123 As Double = 0
        Dim TotalDescontos123 As Double = 0
        Dim TotalReceber123 As Double = 0

        Dim TotalAbonos242 As Double = 0
        Dim TotalDescontos242 As Double = 0
        Dim TotalReceber242 As Double = 0

        Dim TotalAbonos As Double = 0
        Dim TotalDescontos As Double = 0
        Dim TotalReceber As Double = 0

        ' With an empty grid every total stays 0 and each text box shows a formatted zero.
        For Each R In DGBancos.Rows
            Dim L = CType(CType(R, DataGridViewRow).Tag, DTOLinhaFicheiroBanco)

            TotalAbonos111 += L.Valor_111Abonos
            TotalDescontos111 += L.Valor_111Descontos
            TotalReceber111 += L.Valor_111Receber

            TotalAbonos123 += L.Valor_123Abonos
            TotalDescontos123 += L.Valor_123Descontos
            TotalReceber123 += L.Valor_123Receber

            TotalAbonos242 += L.Valor_242Abonos
            TotalDescontos242 += L.Valor_242Descontos
            TotalReceber242 += L.Valor_242Receber


            ' The overall totals use the line's own Valor_ fields rather than adding the three
            ' per-source values.
            TotalAbonos += L.Valor_Abonos
            TotalDescontos += L.Valor_Descontos
            TotalReceber += L.Valor_Receber


        Next

        ' Sums build up as unrounded Doubles and are rounded to two decimals only once here. For
        ' example, 0.1 + 0.2 accumulates as 0.30000000000000004 and is written as the rounded 0.3
        ' before formatting.
        txtTotalAbonos111.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalAbonos111, 2))
        txtTotalDescontos111.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalDescontos111, 2))
        txtTotalReceber111.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalReceber111, 2))

        txtTotalAbonos123.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalAbonos123, 2))
        txtTotalDescontos123.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalDescontos123, 2))
        txtTotalReceber123.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalReceber123, 2))

        txtTotalAbonos242.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalAbonos242, 2))
        txtTotalDescontos242.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalDescontos242, 2))
        txtTotalReceber242.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalReceber242, 2))

        txtTotalAbonos.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalAbonos, 2))
        txtTotalDescontos.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalDescontos, 2))
        txtTotalReceber.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalReceber, 2))

        ' Runs after every total text box has been written. From PreencheGridFicheiro it is
        ' reached only when PreencherTotais is True.
        PreencheValoresFolhasVencimentos()

    End Sub

End Class
