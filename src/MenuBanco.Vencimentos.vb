' Loads a school's bank transfer file for a chosen year and month and shows it on the menu.
' BloquearJanela is decided first, from the user type, read-only access and the school's
' process-management settings. It then controls which buttons are visible and is passed to
' ServicoBanco.DaFicheiroBanco. The returned FichBanco fills the text boxes, transfer date, grid
' and log label, and the bank combo is filled last with Inicio set.
Imports InovarServices.DALDTOs
Imports GlobalExtenders
Imports InovarServices.Pessoal
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports Gizmox.WebGUI.Forms

Imports InovarMais.Core.Web



Partial Public Class MenuBanco
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IConfigureAccess


    Private Sub PreencheVencimentos(Ano As Integer, Mes As Integer)
        Cursor = Cursors.WaitCursor

        ' The chosen period is kept in ReportingHelper, so other code reading these properties
        ' sees the same year and month.
        ReportingHelper.Reporting_Bancos_AnoSeleccionado = Ano
        ReportingHelper.Reporting_Bancos_MesSeleccionado = Mes

        'verifica  se mes esta bloqueado
        If UserHelper.TipoUtilizadorProgramaAdministrador = True Then
            ' Administrators are locked only when the service reports this year and month as
            ' locked.
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        ElseIf UserHelper.TipoUtilizadorProgramaConsulta = True OrElse confp.SoLeitura = True Then
            BloquearJanela = True
            btGerarFicheiro.Visible = False
        Else
            'Se a Escola já usa gestão de processos não deixa entrar em Vencimentos
            If (UserHelper.EscolaUsaGestaoProcessos And Not UserHelper.EscolaUsaGestaoProcessosVenc) And Not UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                BloquearJanela = True
            Else
                BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
            End If
        End If

        ' When locked, these buttons still show if the profile grants edit or delete.
        btRecalcular.Visible = Not BloquearJanela OrElse confp.PEditar
        btApagarRegisto.Visible = Not BloquearJanela OrElse confp.PApagar

        FichBanco = ServicoBanco.DaFicheiroBanco(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, ListaBancos, UserHelper.LogUtilizadorIP)


        chkFF111.Text = "FF " & CStr(FFService.GetFF_111(Ano, ""))
        ToolTip1.SetToolTip(chkFF111, "Exportar Fonte de Financimento " & FFService.GetFF_111(Ano, ""))

        chkFF123.Text = "FF " & FFService.GetFF_123(Ano, Mes, "") & ""
        ToolTip1.SetToolTip(chkFF123, "Exportar Fonde de Financiamento " & FFService.GetFF_123(Ano, Mes, "") & "")

        chkFF242.Text = "FF " & UtilVencimentosService.GetFF242(Ano)
        ToolTip1.SetToolTip(chkFF242, "Exportar Fonte de Financimento " & UtilVencimentosService.GetFF242(Ano))


        txtReferenciaEscola.Text = FichBanco.Referencia_Escola
        If IsNothing(FichBanco.NIB_Escola) = False Then txtNIBEscola.Text = FichBanco.NIB_Escola

        txtIban.Text = FichBanco._IBANEscola
        txtSwift.Text = FichBanco._SWIFTEscola

        ' A PK of 0 means no file is saved for this month yet, so today's date is proposed.
        If FichBanco.PK_FicheiroBanco = 0 Then
            dtpDiaTransferencia.Value = DateTime.Now.Date
        Else
            dtpDiaTransferencia.Value = Utils.CDateMinha(FichBanco.Data_Transferencia)
        End If

        PreencheGridFicheiro("-99999", True, FichBanco.Lista_Vencimentos)

        If FichBanco.PK_FicheiroBanco = 0 Then
            lbLog.Text = ""
        Else
            Dim DataCriacao As String = ServicoBanco.DaDataCriacaoFicheiroBanco(FichBanco.PK_FicheiroBanco)
            Dim DataAlteracao As String = ServicoBanco.DaUltimaDataAlteracaoFicheiroBanco(FichBanco.PK_FicheiroBanco)
            lbLog.Text = "Criado em " & DataCriacao & ", alterado em " & DataAlteracao & ""
        End If

        ' Inicio is True only while the bank combo is being filled.
        Inicio = True
        PreencheComboBancos()
        Inicio = False

        Cursor = Cursors.Default
    End Sub

End Class
