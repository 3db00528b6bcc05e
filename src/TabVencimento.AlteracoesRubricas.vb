' Applies results from the payroll sub-editors to this control's grids. Allowance results are
' placed, updated or removed as rows in DGAbonos, with the matching DTOVencimentoAbono kept both
' in each row's Tag and in the VencAbonos list. Discount results are written into the current
' DGDescontos row. Rubric codes are chosen from PessoalDocente, the year and month in
' cmbAno/cmbMes, the person's vínculo and VencDadosFunc._NovoPostoTrabalho. Every allowance
' handler ends by calling ActualizaDescontos only while PK_Vencimento is 0 and then
' ActualizaTotais(False). Every discount handler ends with ActualizaTotais(True).
Imports System.Web
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALPESSOAL
Imports InovarDal.DALXXI
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal


Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess


#Region " Variaveis Locais "


#End Region

    ''' <summary>
    ''' Rebuilds the cessation rubrics from VencCessFuncoes. It needs DGAbonos to have a current row
    ''' whose Tag is a DTOVencimentoAbono, because only that row's FK_Vencimento is read and is used
    ''' as the vencimento key for any new rows. From year 2017 on, contract and holiday amounts go
    ''' to separate rubrics. Before 2017 they are summed into one rubric, for example 1000.10 +
    ''' 200.25 giving 1200.35 in D230 or ND340.
    ''' </summary>
    Private Sub AlterouDadosRubricasCessacao()

        Dim DTO = DirectCast(DGAbonos.CurrentRow.Tag, DTOVencimentoAbono)
        ' Contract and holiday totals include their Valor_Retroactivo parts. The separate
        ' retroactive amounts come from the fields ending in R.
        Dim TotalContrato As Double = VencCessFuncoes.Total_Contrato + VencCessFuncoes.Valor_Retroactivo
        Dim RetroactivoContrato As Double = VencCessFuncoes.Valor_RetroactivoR
        Dim TotalFerias As Double = VencCessFuncoes.Total_Ferias + VencCessFuncoes.Valor_RetroativoFerias
        Dim RetroativoFerias As Double = VencCessFuncoes.Valor_RetroativoFeriasR
        Dim TotalRescisao As Double = VencCessFuncoes.Rescisao_Total
        Dim AnoLectivo As Integer = CInt(cmbAno.SelectedValue)

        If PessoalDocente Then
            If AnoLectivo >= 2017 Then

                ' The last argument, RetiraSeZero, is False for the main holiday rubric. With a
                ' zero amount an existing row is kept and shows 0, and no new row is created.
                CheckAtualizaCriaApagaRegistoAbono("D230", 8, Math.Round(TotalFerias, 2), False, DTO.FK_Vencimento, False)
                CheckAtualizaCriaApagaRegistoAbono("D240", 8, Math.Round(RetroativoFerias, 2), True, DTO.FK_Vencimento, True)

                CheckAtualizaCriaApagaRegistoAbono("D840", 8, Math.Round(RetroactivoContrato, 2), True, DTO.FK_Vencimento, True)
                CheckAtualizaCriaApagaRegistoAbono("D730", 8, Math.Round(TotalContrato, 2), False, DTO.FK_Vencimento, True)


            Else

                CheckAtualizaCriaApagaRegistoAbono("D230", 8, Math.Round(TotalContrato + TotalFerias, 2), False, DTO.FK_Vencimento, False)
                CheckAtualizaCriaApagaRegistoAbono("D240", 8, Math.Round(RetroactivoContrato + RetroativoFerias, 2), True, DTO.FK_Vencimento, True)

            End If

            ' The rescission total is passed without Math.Round, unlike the other amounts. A zero
            ' here removes the rubric row.
            CheckAtualizaCriaApagaRegistoAbono("D460", 8, TotalRescisao, False, DTO.FK_Vencimento, True)


        Else

            If AnoLectivo >= 2017 Then

                CheckAtualizaCriaApagaRegistoAbono("ND340", 8, Math.Round(TotalFerias, 2), False, DTO.FK_Vencimento, False)
                CheckAtualizaCriaApagaRegistoAbono("ND350", 8, Math.Round(RetroativoFerias, 2), True, DTO.FK_Vencimento, True)

                CheckAtualizaCriaApagaRegistoAbono("ND1000", 8, Math.Round(RetroactivoContrato, 2), True, DTO.FK_Vencimento, True)
                CheckAtualizaCriaApagaRegistoAbono("ND800", 8, Math.Round(TotalContrato, 2), False, DTO.FK_Vencimento, True)


            Else

                CheckAtualizaCriaApagaRegistoAbono("ND340", 8, Math.Round(TotalContrato + TotalFerias, 2), False, DTO.FK_Vencimento, False)
                CheckAtualizaCriaApagaRegistoAbono("ND350", 8, Math.Round(RetroactivoContrato + RetroativoFerias, 2), True, DTO.FK_Vencimento, True)

            End If
            CheckAtualizaCriaApagaRegistoAbono("ND660", 8, TotalRescisao, False, DTO.FK_Vencimento, True)

        End If

        ' The rate check runs before discounts and totals are refreshed, so ActualizaTotais is
        ' always the last step.
        VerificaAplicacaoDaTaxa(Me.VencDadosFunc.PK_Vencimento, Me.VencDadosFunc.Taxa_ReducaoSalarial)

        ' Discounts are recalculated here only while the vencimento has no key yet (PK 0).
        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)

    End Sub

    ''' <summary>
    ''' Upserts or removes one allowance row, matched by the Codigo_Abono string of each row's DTO.
    ''' Only the first matching row is touched, so duplicate codes leave later rows unchanged. A
    ''' non-zero amount updates the existing row or creates one. A zero amount either removes the
    ''' row (RetiraSeZero True) or leaves it at 0. The DTO and the grid cell are always changed
    ''' together so VencAbonos and DGAbonos stay in step.
    ''' </summary>
    Private Sub CheckAtualizaCriaApagaRegistoAbono(ByVal CodigoAbono As String, ByVal TipoAbono As Integer, ByVal ValorAbono As Double, ByVal Retroativo As Boolean, ByVal PKVenc As Integer, ByVal RetiraSeZero As Boolean)

        Dim IDAbono As Integer
        Dim ExisteRegisto As Boolean = False

        ' Every row must carry a DTOVencimentoAbono in Tag. A row without one yields Nothing here,
        ' and reading Codigo_Abono would then throw.
        For Each row As DataGridViewRow In DGAbonos.Rows

            Dim VencAbono = CType(row.Tag, DTOVencimentoAbono)

            If CodigoAbono = VencAbono.Codigo_Abono Then
                VencAbono.Valor_Abono = ValorAbono
                row.Cells(dgtValorAbono.Name).Value = ValorAbono
                ExisteRegisto = True
                Exit For
            End If
        Next

        ' By this point a matching row already has value 0. The branch below only decides whether
        ' that row is also deleted.
        If ValorAbono = 0 Then
            If RetiraSeZero Then
                ' The row is searched for again, then removed from both the list and the grid.
                ' Exit For follows right after the removal, so the enumeration never continues
                ' over the modified Rows collection.
                For Each Linha As DataGridViewRow In DGAbonos.Rows

                    Dim VencAbono = CType(Linha.Tag, DTOVencimentoAbono)

                    If CodigoAbono = VencAbono.Codigo_Abono Then

                        Me.VencAbonos.Remove(VencAbono)
                        DGAbonos.Rows.Remove(Linha)
                        DGAbonos.Update()

                        Exit For

                    End If

                Next
            End If
        Else
            ' A new row is only built for a non-zero amount whose code was not found in the grid.
            If Not ExisteRegisto Then

                ' A returned ID of 0 is treated as an unknown code, and nothing is added.
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno(CodigoAbono)

                If IDAbono <> 0 Then
                    Dim TabRubrica As New TabelaRubrica(IDAbono)
                    ' Any existing vencimento-abono key for this rubric and vencimento is looked
                    ' up, so the new DTO can carry it.
                    Dim PKVencimentoAbono As Integer = ServicoUtilVenc.DaPKVencimentoAbono(IDAbono, PKVenc)
                    Dim DTOAbono As New DTOVencimentoAbono(PKVencimentoAbono, PKVenc, IDAbono, TabRubrica.ClassificacaoEconomica, TabRubrica.Designacao, TabRubrica.CodigoInterno, TabRubrica.TipoAbono, Retroativo, 0, ValorAbono, 0)
                    Me.VencAbonos.Add(DTOAbono)

                    ' The third column is set to 0 and the fourth shows the amount. The Tag must
                    ' be set immediately, because every later lookup casts row.Tag.
                    Me.DGAbonos.Rows.Add(New Object() {DTOAbono.Classificacao_Economica, DTOAbono.Nome_Abono, 0, DTOAbono.Valor_Abono})
                    Me.DGAbonos.LastRow.Tag = DTOAbono

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the ADSE lines and their total on the DTO of the current DGDescontos row. The total
    ''' is shown in column 1 and totals are recomputed with True.
    ''' </summary>
    Private Sub AlterouDadosDescontosNovoADSE(ByVal DTO As List(Of DTOVencimentoDescontoADSE), ByVal TotalDesconto As Double)

        ' All discount handlers act on CurrentRow, so the row that opened the sub-editor must
        ' still be current when the result arrives.
        Dim Linha As DataGridViewRow = Me.DGDescontos.CurrentRow
        Dim DTODesconto = DirectCast(Linha.Tag, DTOVencimentoDesconto)
        DTODesconto.DTO_DescADSE = DTO
        DTODesconto.Valor_Desconto = TotalDesconto
        Linha.Cells(1).Value = TotalDesconto
        ' The Tag is assigned the same DTO reference that DirectCast returned.
        Linha.Tag = DTODesconto

        ActualizaTotais(True)
    End Sub

    ''' <summary>
    ''' Same flow as the ADSE handler, but it stores a single IRS DTO instead of a list.
    ''' </summary>
    Private Sub AlterouDadosDescontosNovoIRS(ByVal DTO As DTOVencimentoDescontoIRS, ByVal TotalDesconto As Double)

        Dim Linha As DataGridViewRow = Me.DGDescontos.CurrentRow
        Dim DTODesconto = DirectCast(Linha.Tag, DTOVencimentoDesconto)
        DTODesconto.DTO_DescIRS = DTO
        DTODesconto.Valor_Desconto = TotalDesconto
        Linha.Cells(1).Value = TotalDesconto
        Linha.Tag = DTODesconto

        ActualizaTotais(True)
    End Sub

    ''' <summary>
    ''' Same flow, for the supplementary IRS DTO.
    ''' </summary>
    Private Sub AlterouDadosDescontosNovoIRSSupl(ByVal DTO As DTOVencimentoDescIRSSuplementar, ByVal TotalDesconto As Double)

        Dim Linha As DataGridViewRow = Me.DGDescontos.CurrentRow
        Dim DTODesconto = DirectCast(Linha.Tag, DTOVencimentoDesconto)
        DTODesconto.DTO_DescIRSSuplementar = DTO
        DTODesconto.Valor_Desconto = TotalDesconto
        Linha.Cells(1).Value = TotalDesconto
        Linha.Tag = DTODesconto

        ActualizaTotais(True)

    End Sub

    ''' <summary>
    ''' Same flow, storing the list of Social Security lines.
    ''' </summary>
    Private Sub AlterouDadosDescontosSS(ByVal DTO As List(Of DTOVencimentoDescontoSS), ByVal TotalDesconto As Double)

        Dim Linha As DataGridViewRow = Me.DGDescontos.CurrentRow
        Dim DTODesconto = DirectCast(Linha.Tag, DTOVencimentoDesconto)
        DTODesconto.DTO_DescSS = DTO
        DTODesconto.Valor_Desconto = TotalDesconto
        Linha.Cells(1).Value = TotalDesconto
        Linha.Tag = DTODesconto

        ActualizaTotais(True)
    End Sub

    ''' <summary>
    ''' Same flow for CGA. It also records the summed incidence of the lines.
    ''' </summary>
    Private Sub AlterouDadosDescontosCGA(ByVal DTO As List(Of DTOVencimentoDescontoCGA), ByVal TotalDesconto As Double)

        Dim Linha As DataGridViewRow = Me.DGDescontos.CurrentRow
        Dim DTODesconto = DirectCast(Linha.Tag, DTOVencimentoDesconto)
        DTODesconto.DTO_DescCGA = DTO
        ' LINQ Sum gives 0 for an empty list. Lines with incidences 1000 and 250.5 give 1250.5.
        DTODesconto._ValorIncidenciaDesconto = DTO.Sum(Function(x) x.Incidencia)
        DTODesconto.Valor_Desconto = TotalDesconto
        Linha.Cells(1).Value = TotalDesconto
        Linha.Tag = DTODesconto

        ActualizaTotais(True)

    End Sub

    ''' <summary>
    ''' Used by discounts that have no detail DTO. Only the amount and the grid cell are updated.
    ''' </summary>
    Private Sub AlterouDadosDescontos(ByVal TotalDesconto As Double)

        Dim Linha As DataGridViewRow = Me.DGDescontos.CurrentRow
        Dim DTODesconto = DirectCast(Linha.Tag, DTOVencimentoDesconto)
        DTODesconto.Valor_Desconto = TotalDesconto
        Linha.Cells(1).Value = TotalDesconto
        Linha.Tag = DTODesconto


        ActualizaTotais(True)

    End Sub


    ''' <summary>
    ''' Places or removes the holiday rubric and its retroactive rubric. For the main rubric the
    ''' choice is: docente before 2023 gives D620, docente from 2023 gives D930, or D1030 when
    ''' _NovoPostoTrabalho is set. Non-docente uses the ND equivalents.
    ''' </summary>
    Private Sub SFN_AlterouDadosFerias(ByVal TotalFerias As Double, ByVal TemRetroactivoFerias As Boolean, ByVal TotalRetroactivoFerias As Double)

        Dim IDAbono As Integer = 0

        If PessoalDocente Then
            If CInt(Me.cmbAno.SelectedValue) >= 2023 Then
                If VencDadosFunc._NovoPostoTrabalho Then
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D1030")
                Else
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D930")
                End If


            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D620")

            End If

        Else
            If CInt(Me.cmbAno.SelectedValue) >= 2023 Then


                If VencDadosFunc._NovoPostoTrabalho Then
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1150")
                Else
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1050")

                End If
            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND720")

            End If


        End If


        ' A non-zero total places or updates the rubric row. A zero total removes it.
        If TotalFerias <> 0 Then
            ColocaRetiraAbono(True, IDAbono, TotalFerias, False)
        Else
            ColocaRetiraAbono(False, IDAbono, TotalFerias, False)
        End If

        ' The retroactive rubric depends only on PessoalDocente and _NovoPostoTrabalho, with no
        ' year check.
        If PessoalDocente Then
            If VencDadosFunc._NovoPostoTrabalho Then
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D1040")
            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D630")
            End If
        Else
            If VencDadosFunc._NovoPostoTrabalho Then
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1160")
            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND730")
            End If
        End If

        ' Presence is driven by the TemRetroactivoFerias flag, not the amount. A flagged
        ' retroactive of 0 is still placed, with value 0.
        If TemRetroactivoFerias Then
            ColocaRetiraAbono(True, IDAbono, TotalRetroactivoFerias, True)
        Else
            ColocaRetiraAbono(False, IDAbono, 0, True)
        End If

        VerificaAplicacaoDaTaxa(Me.VencDadosFunc.PK_Vencimento, Me.VencDadosFunc.Taxa_ReducaoSalarial)

        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)

    End Sub

    ''' <summary>
    ''' Mirrors the holiday handler for Christmas pay. For docente: D170 before 2023, and from 2023
    ''' D950, or D1050 with _NovoPostoTrabalho. Non-docente uses ND210, ND1070 or ND1170.
    ''' </summary>
    Private Sub SFN_AlterouDadosNatal(ByVal TotalNatal As Double, ByVal TemRetroactivoNatal As Boolean, ByVal TotalRetroactivoNatal As Double)

        Dim IDAbono As Integer = 0

        If PessoalDocente Then
            If CInt(Me.cmbAno.SelectedValue) >= 2023 Then
                If VencDadosFunc._NovoPostoTrabalho Then
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D1050")
                Else
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D950")
                End If


            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D170")

            End If

        Else
            If CInt(Me.cmbAno.SelectedValue) >= 2023 Then
                If VencDadosFunc._NovoPostoTrabalho Then
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1170")
                Else
                    IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1070")
                End If


            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND210")
            End If

        End If

        ' Non-zero places or updates the row. Zero removes it.
        If TotalNatal <> 0 Then
            ColocaRetiraAbono(True, IDAbono, TotalNatal, False)
        Else
            ColocaRetiraAbono(False, IDAbono, TotalNatal, False)
        End If


        ' As with holidays, the retroactive Christmas rubric is chosen without a year check.
        If PessoalDocente Then
            If VencDadosFunc._NovoPostoTrabalho Then
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D1060")
            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D180")
            End If
        Else
            If VencDadosFunc._NovoPostoTrabalho Then
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1180")
            Else
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND220")
            End If


        End If

        ' Retroactive presence follows TemRetroactivoNatal. When it is false the row is removed,
        ' and the 0 passed in is not used.
        If TemRetroactivoNatal Then
            ColocaRetiraAbono(True, IDAbono, TotalRetroactivoNatal, True)
        Else
            ColocaRetiraAbono(False, IDAbono, 0, True)
        End If

        VerificaAplicacaoDaTaxa(Me.VencDadosFunc.PK_Vencimento, Me.VencDadosFunc.Taxa_ReducaoSalarial)

        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)

    End Sub

    ''' <summary>
    ''' Uses the fixed codes ND230 and ND240 for every staff type and year. Unlike the holiday and
    ''' Christmas handlers, it does not call VerificaAplicacaoDaTaxa.
    ''' </summary>
    Private Sub SFN_AltObrigatoriasFacultativas(ByVal TotalObrigatorias As Double, ByVal TotalFacultativas As Double)

        Dim IDAbono As Integer

        ' Each total independently decides whether its rubric is placed or removed.
        IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND230")

        If TotalObrigatorias <> 0 Then
            ColocaRetiraAbono(True, IDAbono, TotalObrigatorias, False)
        Else
            ColocaRetiraAbono(False, IDAbono, TotalObrigatorias, False)
        End If

        IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND240")

        If TotalFacultativas <> 0 Then
            ColocaRetiraAbono(True, IDAbono, TotalFacultativas, False)
        Else
            ColocaRetiraAbono(False, IDAbono, TotalFacultativas, False)
        End If


        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)
    End Sub

    ''' <summary>
    ''' Splits the obligatory amount into holiday and Christmas rubrics chosen by PessoalDocente and
    ''' year. Docente 2022 gives D900/D890, and docente 2023 gives D940/D960.
    ''' </summary>
    Private Sub SFN_AltObrigatoriasFacultativasApos2017(ByVal TotalObrigatoriasFerias As Double, ByVal TotalObrigatoriasNatal As Double, ByVal TotalFacultativas As Double)

        Dim IDAbono As Integer = 0
        Dim IDAbonoFerias As Integer = 0
        Dim IDAbonoNatal As Integer = 0

        If PessoalDocente Then
            If CInt(Me.cmbAno.SelectedValue) >= 2023 Then
                IDAbonoNatal = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D960")
                IDAbonoFerias = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D940")
            Else
                IDAbonoFerias = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D900")
                IDAbonoNatal = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D890")
            End If
        Else
            If CInt(Me.cmbAno.SelectedValue) >= 2023 Then
                IDAbonoNatal = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1080")
                IDAbonoFerias = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1060")
            Else
                IDAbonoFerias = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1020")
                IDAbonoNatal = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1010")
            End If
        End If

        If TotalObrigatoriasFerias <> 0 Then
            ColocaRetiraAbono(True, IDAbonoFerias, TotalObrigatoriasFerias, False)
        Else
            ColocaRetiraAbono(False, IDAbonoFerias, TotalObrigatoriasFerias, False)
        End If

        If TotalObrigatoriasNatal <> 0 Then
            ColocaRetiraAbono(True, IDAbonoNatal, TotalObrigatoriasNatal, False)
        Else
            ColocaRetiraAbono(False, IDAbonoNatal, TotalObrigatoriasNatal, False)
        End If

        ' The facultative rubric is ND240 regardless of PessoalDocente.
        IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND240")

        If TotalFacultativas <> 0 Then
            ColocaRetiraAbono(True, IDAbono, TotalFacultativas, False)
        Else
            ColocaRetiraAbono(False, IDAbono, TotalFacultativas, False)
        End If


        ' Same closing order as the other allowance handlers: discounts only for an unsaved
        ' vencimento, then totals.
        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)
    End Sub

    ''' <summary>
    ''' Uses the fixed codes ND620 and ND630. Both are placed with the retroactive flag False.
    ''' </summary>
    Private Sub SFN_AltObrigatoriasFacultativasR(ByVal TotalObrigatoriasR As Double, ByVal TotalFacultativasR As Double)

        Dim IDAbono As Integer = 0

        IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND620")

        ' Zero removes the row, and non-zero places or updates it.
        If TotalObrigatoriasR <> 0 Then
            ColocaRetiraAbono(True, IDAbono, TotalObrigatoriasR, False)
        Else
            ColocaRetiraAbono(False, IDAbono, TotalObrigatoriasR, False)
        End If

        IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND630")

        ' In the removal branch ColocaRetiraAbono never reads the value argument, so only the flag
        ' and ID matter there.
        If TotalFacultativasR <> 0 Then
            ColocaRetiraAbono(True, IDAbono, TotalFacultativasR, False)
        Else
            ColocaRetiraAbono(False, IDAbono, TotalObrigatoriasR, False)
        End If

        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)
    End Sub

    ''' <summary>
    ''' Places the retroactive obligatory amounts split into holiday and Christmas rubrics, flagged
    ''' as retroactive.
    ''' </summary>
    Private Sub SFN_AltObrigatoriasFacultativasRApos2019(ByVal TotalObrigatoriasFeriasR As Double, ByVal TotalObrigatoriasNatalR As Double)

        Dim IDAbono As Integer = 0
        Dim IDAbonoFerias As Integer = 0
        Dim IDAbonoNatal As Integer = 0

        ' For year 2019 months 1 and 2, ND620 and ND630 are removed first. Cmb values 2019/2 clear
        ' both before the split rubrics below are set.
        If CInt(Me.cmbAno.SelectedValue) = 2019 Then
            Dim mes As Integer = CInt(Me.cmbMes.SelectedValue)
            If mes = 1 OrElse mes = 2 Then
                'Remover todos os abonos
                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND620")
                ColocaRetiraAbono(False, IDAbono, 0, True)

                IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND630")
                ColocaRetiraAbono(False, IDAbono, 0, True)
            End If
        End If


        ' Unlike the earlier split handler, the codes here do not depend on the year.
        If PessoalDocente Then
            IDAbonoFerias = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D920")
            IDAbonoNatal = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("D910")
        Else
            IDAbonoFerias = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1040")
            IDAbonoNatal = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND1030")
        End If

        ' Each split total independently places/updates or removes its rubric.
        If TotalObrigatoriasFeriasR <> 0 Then
            ColocaRetiraAbono(True, IDAbonoFerias, TotalObrigatoriasFeriasR, True)
        Else
            ColocaRetiraAbono(False, IDAbonoFerias, TotalObrigatoriasFeriasR, True)
        End If

        If TotalObrigatoriasNatalR <> 0 Then
            ColocaRetiraAbono(True, IDAbonoNatal, TotalObrigatoriasNatalR, True)
        Else
            ColocaRetiraAbono(False, IDAbonoNatal, TotalObrigatoriasNatalR, True)
        End If


        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)
    End Sub

    ''' <summary>
    ''' Places the main remuneration-position rubric and a facultative rubric. Both rows receive
    ''' ValorProcessar, and each total only decides presence. With TotalObrigatorias 50,
    ''' TotalFacultativas 0 and ValorProcessar 80, the main rubric gets 80 and ND40/ND80 is removed.
    ''' </summary>
    Private Sub RubricaPrincipal_AltObrigatoriasFacultativas(ByVal TotalObrigatorias As Double, ByVal TotalFacultativas As Double, ByVal ValorProcessar As Double)

        Dim IDAbono As Integer
        Dim Recorrente As Boolean = False
        Dim Ano As Integer = CInt(Me.cmbAno.SelectedValue)
        Dim Mes As Integer = CInt(Me.cmbMes.SelectedValue)
        ' The person record is loaded by FK_Pessoal to read the vínculo. If it has no value,
        ' Recorrente stays False.
        Dim Pessoal As New InovarDal.DALPESSOAL.Pessoal(Me.FK_Pessoal)

        '24/05/2021 - Correspondência de código para a rubrica - Passou a ser de acordo com o vínculo - DTC,ATC,ETC do pessoal

        If Pessoal.VinculoHasValue Then
            ' This list includes ContComTerPed. The retroactive variant below instead includes
            ' Nomeacao, so the same person can be Recorrente in one and not the other.
            Select Case Pessoal.Vinculo
                Case VinculosENUM.Contrato_Trabalho_Funcoes_Publicas, TipoVinculoEnumDB.CTFPPrazoDeterminado _
                        , TipoVinculoEnumDB.ContComTerPed
                    Recorrente = True

                Case Else
                    Recorrente = False
            End Select
        End If

        '16/09/2021
        Dim progressaoCarr As New ProgressaoCarreiraService
        ' The career-statute check result is passed to the service that picks the rubric ID.
        Dim BeneficiarioEstatutoCarreira As Boolean = progressaoCarr.CheckPessoalProgrCarreira_ECD(Me.FK_Pessoal)

        Dim servicoVenc As New VencimentosServiceNew2

        ' The fifth argument False selects the non-retroactive rubric. The retroactive handler
        ' passes True.
        IDAbono = servicoVenc.GetIDAbono_AltPosRemun(Me.PessoalDocente, Pessoal.Vinculo, Recorrente, Ano, False, Mes, BeneficiarioEstatutoCarreira)


        If TotalObrigatorias <> 0 Then
            ColocaRetiraAbono(True, IDAbono, ValorProcessar, False)
        Else
            ColocaRetiraAbono(False, IDAbono, ValorProcessar, False)
        End If

        ' The facultative code follows Recorrente: ND40 when recurrent, ND80 otherwise.
        If Recorrente Then
            IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND40")
        Else
            IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND80")
        End If


        If TotalFacultativas <> 0 Then
            ColocaRetiraAbono(True, IDAbono, ValorProcessar, False)
        Else
            ColocaRetiraAbono(False, IDAbono, ValorProcessar, False)
        End If


        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If

        ActualizaTotais(False)
    End Sub

    ''' <summary>
    ''' Retroactive counterpart. Both rubrics receive ValorAmbos, the sum of both totals passed
    ''' through UtilService.Arredonda with 2. With 30 and 20 both rows carry the value derived from
    ''' 50, and each total only decides presence.
    ''' </summary>
    Private Sub RubricaPrincipal_AltObrigatoriasFacultativasR(ByVal TotalObrigatoriasR As Double, ByVal TotalFacultativasR As Double)

        Dim IDAbono As Integer = 0
        Dim Recorrente As Boolean = False
        Dim Ano As Integer = CInt(Me.cmbAno.SelectedValue)
        Dim Mes As Integer = CInt(Me.cmbMes.SelectedValue)

        Dim ValorAmbos As Double = UtilService.Arredonda(TotalObrigatoriasR + TotalFacultativasR, 2)

        Dim Pessoal As New InovarDal.DALPESSOAL.Pessoal(Me.FK_Pessoal)

        If Pessoal.VinculoHasValue Then
            Select Case Pessoal.Vinculo
                Case VinculosENUM.Contrato_Trabalho_Funcoes_Publicas, VinculosENUM.Nomeacao, TipoVinculoEnumDB.CTFPPrazoDeterminado
                    Recorrente = True

                Case Else
                    Recorrente = False
            End Select
        End If

        '16/09/2021
        Dim progressaoCarr As New ProgressaoCarreiraService
        Dim BeneficiarioEstatutoCarreira As Boolean = progressaoCarr.CheckPessoalProgrCarreira_ECD(Me.FK_Pessoal)

        Dim servicoVenc As New VencimentosServiceNew2

        ' True in the fifth argument asks the service for the retroactive rubric ID.
        IDAbono = servicoVenc.GetIDAbono_AltPosRemun(Me.PessoalDocente, Pessoal.Vinculo, Recorrente, Ano, True, Mes, BeneficiarioEstatutoCarreira)




        ' Placed rows are flagged retroactive. The removal branch passes False, but
        ' ColocaRetiraAbono does not read that flag when removing.
        If TotalObrigatoriasR <> 0 Then
            ColocaRetiraAbono(True, IDAbono, ValorAmbos, True)
        Else
            ColocaRetiraAbono(False, IDAbono, ValorAmbos, False)
        End If

        ' The facultative retroactive code follows Recorrente: ND590 when recurrent, ND610
        ' otherwise.
        If Recorrente Then
            IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND590")
        Else
            IDAbono = Me.ServicoUtilVenc.DaIDRubricaPeloCodigoInterno("ND610")
        End If


        If TotalFacultativasR <> 0 Then
            ColocaRetiraAbono(True, IDAbono, ValorAmbos, True)
        Else
            ColocaRetiraAbono(False, IDAbono, ValorAmbos, False)
        End If

        If Me.VencDadosFunc.PK_Vencimento = 0 Then
            ActualizaDescontos()
        End If



        ActualizaTotais(False)
    End Sub

    ''' <summary>
    ''' Upserts or removes an allowance row matched by FK_Abono, the rubric ID, rather than by code
    ''' string. New rows take their vencimento key from VencDadosFunc.PK_Vencimento. Updating an
    ''' existing row changes only its value, not its retroactive flag. Valor and Retroactivo are not
    ''' used on removal. An ID of 0 never creates a row.
    ''' </summary>
    Private Sub ColocaRetiraAbono(ByVal ColocaAbono As Boolean, ByVal IDAbono As Integer, ByVal Valor As Double, ByVal Retroactivo As Boolean)

        Dim ExisteRegisto As Boolean = False
        If ColocaAbono Then
            'Percorrer e ver se já existe registo de abono
            For Each row As DataGridViewRow In Me.DGAbonos.Rows
                Dim VencAbono = CType(row.Tag, DTOVencimentoAbono)
                If VencAbono.FK_Abono = IDAbono Then
                    VencAbono.Valor_Abono = Valor
                    row.Cells(dgtValorAbono.Name).Value = Valor
                    ExisteRegisto = True
                    Exit For
                End If
            Next
            ' Rubric data is read from TabelaRubrica only when no row for this ID exists yet.
            If Not ExisteRegisto Then
                'Buscar dados da Rubrica
                If IDAbono <> 0 Then
                    Dim TabRubrica As New TabelaRubrica(IDAbono)
                    Dim PKVencimentoAbono As Integer = ServicoUtilVenc.DaPKVencimentoAbono(IDAbono, Me.VencDadosFunc.PK_Vencimento)
                    Dim DTOAbono As New DTOVencimentoAbono(PKVencimentoAbono, Me.VencDadosFunc.PK_Vencimento, IDAbono, TabRubrica.ClassificacaoEconomica, TabRubrica.Designacao, TabRubrica.CodigoInterno, TabRubrica.TipoAbono, Retroactivo, 0, Valor, 0)
                    Me.VencAbonos.Add(DTOAbono)

                    Me.DGAbonos.Rows.Add(New Object() {DTOAbono.Classificacao_Economica, DTOAbono.Nome_Abono, 0, DTOAbono.Valor_Abono})
                    ' The Tag is set at once so later FK_Abono matches and casts find the DTO.
                    Me.DGAbonos.LastRow.Tag = DTOAbono

                End If
            End If
        Else
            'Percorrer e ver se já existe registo de abono
            For Each row As DataGridViewRow In Me.DGAbonos.Rows
                Dim VencAbono = CType(row.Tag, DTOVencimentoAbono)
                If VencAbono.FK_Abono = IDAbono Then
                    ' The DTO is removed from VencAbonos and the row from the grid. Exit For right
                    ' after the removal stops enumeration of the changed collection.
                    Me.VencAbonos.Remove(VencAbono)
                    Me.DGAbonos.Rows.Remove(row)
                    DGAbonos.Update()
                    Exit For
                End If
            Next
        End If


    End Sub


End Class
