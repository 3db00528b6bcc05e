' Shows a list of salary records in a grid, with current and corrected tax withholding figures
' side by side, lets the user export the grid to a spreadsheet and applies the correction to the
' ticked rows. PopulateForm stores the list and PreencheGrid builds one row per record, keeping
' the record in the row's Tag so later steps can read it back. Applying runs as a chain:
' btAplicar_Click checks for existing payment data and asks for confirmation, then
' AplicarRetificacao collects the ticked records. AbreProgress then runs RetificaIRS under a
' progress bar, and TerminouGravacao either closes the form or shows errors. _ErroBarraProgresso
' and _UtilizadorL carry state between these steps.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports system.drawing
Imports System.Drawing.Color
Imports InovarServices.Pessoal
imports InovarMais.Core.Web.UI
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Partial Public Class JAuxilioCorrecaoIRS_SetOUT
    inherits FormBase


    Private sAux As New AuxiliosServiceNew()
    ''' <summary>
    ''' _ldto holds the records shown in the grid and is replaced by each PopulateForm call.
    ''' </summary>
    Private _ldto As New List(Of DTOPessoalCorrIRSSetOut2024)
    ''' <summary>
    ''' _ldtoGravar is cleared and refilled on every confirmation, then handed to the service in
    ''' RetificaIRS.
    ''' </summary>
    Private _ldtoGravar As New List(Of DTOPessoalCorrIRSSetOut2024)
    ''' <summary>
    ''' _ErroBarraProgresso holds error text from starting the task, and TerminouGravacao decides on
    ''' it whether to close the form.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' A fixed log user name, passed to the service alongside the logged-in user string.
    ''' </summary>
    Private _UtilizadorLOGAux As String = "AUX_IRSRetroSetOut2024"
    Private _UtilizadorL As String = ""

    Public Sub PopulateForm(ByVal LDTO As List(Of DTOPessoalCorrIRSSetOut2024))
        ' A Nothing list is ignored, so the grid keeps whatever it showed before.
        If LDTO IsNot Nothing Then
            _ldto = LDTO
            PreencheGrid()
        End If
    End Sub

    Private Sub PreencheGrid()

        Me.Cursor = Cursors.WaitCursor

        ' The grid is cleared first so repeated calls don't duplicate rows.
        DGAbonos.Clear
        If (_ldto Is Nothing = False) Then
            ' The total adds _ValorSepa for every record not yet corrected, including those past
            ' the cutoff date. For example, uncorrected records of 10.50 and 4.25 plus a corrected
            ' one of 7 give 14.75.
            Dim total As Double = 0.0
            For Each item In _ldto.OrderBy(Function(x) x._Nome)
                Dim PodeAlterar As Boolean = True

                Dim ValorSepa As String = Utils.FormatarTexto2CasaDecimais(item._ValorSepa)
                Dim IRSCorrigido As String = Utils.FormatarTexto2CasaDecimais(item._DescontoIRSCorrigido)
                Dim TotalDescontosCorrigido As String = Utils.FormatarTexto2CasaDecimais(item._TotalDescontosCorrigido)
                Dim TotalReceberCorrigido As String = Utils.FormatarTexto2CasaDecimais(item._TotalVencimentoCorrigido)
                Dim Nome As String = item._Nome
                ' Already corrected records show n/a in all four corrected columns and are flagged
                ' as not changeable.
                If item._JaAplicouCorrecao Then
                    PodeAlterar = False
                    ValorSepa = "n/a"
                    IRSCorrigido = "n/a"
                    TotalDescontosCorrigido = "n/a"
                    TotalReceberCorrigido = "n/a"
                Else

                    ' A salary changed on or after a fixed cutoff date makes the row not
                    ' changeable and appends that date to the name. The corrected figures show
                    ' n/a, but the correction value itself still shows and still counts in the
                    ' total.
                    If (item._UltimaAlteracaoVencimento.Date >= new DateTime(2024,11,23).Date) Then
                        PodeAlterar = False
                        Nome += " (" + item._UltimaAlteracaoVencimento.To_ddmmyyyy_ZeroPadded + ")"
                        IRSCorrigido = "n/a"
                        TotalDescontosCorrigido = "n/a"
                        TotalReceberCorrigido = "n/a"
                    end if
                    total += item._ValorSepa
                End If


                ' Values are positional and must follow the grid's column order. PodeAlterar is
                ' the last value.
                DGAbonos.Rows.Add(item._NumeroProcesso,
                                    Nome,
                                    Utils.FormatarTexto2CasaDecimais(item._DescontoIRSAtual),
                                    Utils.FormatarTexto2CasaDecimais(item._TotalDescontosAtual),
                                    Utils.FormatarTexto2CasaDecimais(item._TotalVencimentoAtual),
                                    ValorSepa,
                                   IRSCorrigido,
                                    TotalDescontosCorrigido,
                                    TotalReceberCorrigido,
                                    PodeAlterar)

                Dim Linha = DGAbonos.LastRow
                Linha.Cells(dgtSepa.Name).Style.BackColor = Color.LimeGreen
                ' The Tag keeps the record, so the export and AplicarRetificacao can reach the
                ' record directly from each row.
                Linha.Tag = item

                ' Corrected rows are locked and coloured green, on top of the lime correction cell
                ' set above.
                If item._JaAplicouCorrecao Then
                    Linha.ReadOnly = True
                    Linha.DefaultCellStyle.BackColor = Color.Green
                    Linha.DefaultCellStyle.ForeColor = color.White
                End If


            Next

            lblTotal.text = Utils.FormatarTexto2CasaDecimais(total)

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub CmdExcel_Click(sender As System.Object, e As System.EventArgs) Handles CmdExcel.Click
        ' An empty grid exports nothing.
        If (DGAbonos.Rows.Count <> 0) Then
            Me.Cursor = Cursors.WaitCursor

            Dim dt As System.Data.DataTable = New System.Data.DataTable()
            dt.Columns.Add("Processo", GetType(System.Int32))
            dt.Columns.Add("Nome", GetType(System.String))
            dt.Columns.Add("Desconto_do_Tributavel_atual", GetType(System.String))
            dt.Columns.Add("Total_de_Descontos_atual", GetType(System.String))
            dt.Columns.Add("Total_a_Receber_atual", GetType(System.String))
            dt.Columns.Add("Correcao_IRS", GetType(System.String))
            dt.Columns.Add("Desconto_do_Tributavel_retificado", GetType(System.String))
            dt.Columns.Add("Total_de_Descontos_retificado", GetType(System.String))
            dt.Columns.Add("Total_a_Receber_retificado", GetType(System.String))
            dt.Columns.Add("Ja_Aplicou_retificacao", GetType(System.String))
            dt.AcceptChanges()

            ' Most values come from the grid cells as formatted text, so "n/a" and appended dates
            ' reach the file as shown. Only the last column is read from the record itself.
            For Each row As DataGridViewRow In DGAbonos.Rows
                Dim item = CType(row.Tag, DTOPessoalCorrIRSSetOut2024)
                dt.Rows.Add(row.Cells(dgtProcesso.Name).Value,
                                row.Cells(dgtNome.Name).Value,
                                row.Cells(dgtIRSAtual.Name).Value,
                                row.Cells(dgtTotalDescontosAtual.Name).Value,
                                row.Cells(dgtTotalReceberAtual.Name).Value,
                                row.Cells(dgtSepa.Name).Value,
                                row.Cells(dgtIRSCorrigido.Name).Value,
                                row.Cells(dgtTotalDescontosCorrigido.Name).Value,
                                row.Cells(dgtTotalReceberCorrigido.Name).Value,
                                Iif(item._JaAplicouCorrecao, "SIM", "NÃO"))
            Next

            SendFile(dt.ExportToNewByteArrayExcel(), "RetificacaoIRS.xls", DownloadContentType.Application)

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btAplicar_Click(sender As System.Object, e As System.EventArgs) Handles btAplicar.Click

        Dim util As New UtilVencimentosFolhas
        ' Three checks run in order for a fixed period: two sheet codes, then the funds request.
        ' Any hit shows a warning and stops before the confirmation.
        If util.CheckFolhasVencimentosJaTemPagamento(1, 2024, 11, 311017) Then
            MyMsg.W("Já tem folhas de vencimentos com data de pagamento")
            Return
        End If
        If util.CheckFolhasVencimentosJaTemPagamento(1, 2024, 11, 443017) Then
            MyMsg.W("Já tem folhas de vencimentos com data de pagamento")
            Return
        End If
        If (New InovarServices.Pessoal.RequisicaoFundosService).CheckRequisicaoFundosJaTemDataPagamento(1, 2024, 11) Then
            MyMsg.W("Já tem requisição de fundos com data de pagamento")
            Return
        End If

        Dim Msg = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxilio",
            .ConteudoMensagem = "Aplicar retificação aos Vencimentos assinalados?"
        }
        ' Only the Yes button leads to AplicarRetificacao. Closing the dialog otherwise does
        ' nothing.
        AddHandler Msg.BotaoSimClicked, New MyYesOrNoMessageBox.BotaoSimClickedEventHandler(AddressOf AplicarRetificacao)
        Msg.ShowDialog()

    End Sub

    Private Sub AplicarRetificacao()
        _ldtoGravar.Clear
        For Each item In DGAbonos.Rows
            Dim x As DataGridViewRow = item
            ' Only rows whose tick cell holds True are collected, and each record comes from the
            ' row Tag.
            If (CType(x.Cells(dgtchkAplicar.Name).Value, Boolean)) Then
                Dim dto = CType(x.Tag, DTOPessoalCorrIRSSetOut2024)
                _ldtoGravar.Add(dto)
            End If
        Next

        ' With no ticked rows the user is warned and no progress bar is opened.
        If (_ldtoGravar.Count = 0) Then
            MyMsg.W("Não existem vencimentos assinalados para retificar")
            Return
        End If

        AbreProgress()
    End Sub

    Private Sub AbreProgress()
        _ErroBarraProgresso = ""
        _UtilizadorL = userhelper.LogUtilizadorIP
        ' The progress bar key joins a fixed prefix with the user/IP string, which is also passed
        ' to the service. The completion callback is registered before the task runs.
        PBar = New TaskBarEx.FrmProgressBar("RETIF_IRS_NOV" + _UtilizadorL, True)
        PBar.SetTitle("Retificar IRS")
        PBar.Terminou(AddressOf TerminouGravacao)
        Try
            PBar.RunTask(AddressOf RetificaIRS)
        Catch ex As Exception
            ' A failure when starting the task is stored so TerminouGravacao shows it instead of
            ' closing.
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub RetificaIRS()
        _ErroBarraProgresso = ""
        ' Progress and range reports from the service are forwarded straight to the progress bar.
        Dim progress As New ProgressReporter With {
            .OnReportProgress = Sub(value, texto, operatacao) PBar.ReportProgress(value, texto, operatacao),
            .OnSetMinMax = Sub(min, value) PBar.SetMinMaxProgressBar(min, value)
        }

        sAux.RetificaVencimentos_IRSRetroSetOut2024(_ldtoGravar, _UtilizadorLOGAux, _UtilizadorL, progress)

    End Sub

    Private Sub TerminouGravacao()

        ' Blank or whitespace-only error text counts as success, so the form closes and is
        ' disposed. Otherwise the errors open in a popup and the form stays open.
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Close()
            Dispose()
            Return
        End If

    End Sub

    Private Sub linkL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkL.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The manual is read from the Manuais folder under the site's physical path. Any
            ' failure resets the cursor and shows the exception text.
            Dim NomeFicheiro = Me.GetPhysicalWebPath() & "Manuais\IRS_Novembro_2024.pdf"
            SendFile(NomeFicheiro, "IRS_Novembro_2024.pdf", DownloadContentType.ApplicationPdf)

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MostraMessageBox("Erro", ex.ToString)
        End Try
    End Sub
End Class
