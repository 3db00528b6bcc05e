' Builds and downloads the bank transfer files for a month's salary lines held in FichBanco, in
' the format chosen in cmbTipoFicheiro. ExportaFicheiro reads the year, month, transfer date and
' ticked funding sources, creates the nested output folder, and then takes one of two paths. It
' either writes a single fixed-width AEV.DAT itself, or hands off to a generator: per-bank text
' files, one SEPA XML or several split ones, per-bank SEPA, PS2 or Excel. Some choices open a
' dialog whose event later calls back into those generators. Each generator logs its output
' through ServicoBanco.GravaRegistoGerouFicheiroBanco when it succeeds and sends the result with
' SendFile. The multi-file generators gather their files in a TMP_Ficheiros folder that is emptied
' first and zipped into Bancos.Zip. When BuildXml_SEPA returns validation errors, they are shown
' in a popup and that XML is deleted instead of sent.
Option Explicit On

Imports System.IO
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports System.Text
Imports Gizmox.WebGUI.Forms

Imports InovarServices.Pessoal.ExportacoesService
Imports InovarServices.Pessoal.UtilVencimentosService
Imports InovarServices.Pessoal.BancosService
Imports InovarServices.DALDTOs


Partial Public Class MenuBanco
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

#Region "Variáveis de instancia"

#End Region


#Region "Métodos Privados"



    ''' <summary>
    ''' Cria as diferetes possibilidade de geracao de ficheiro para o banco
    ''' </summary>
    Private Sub ExportaFicheiro()

        ' Year and month come from the combo texts and values; several branches below use
        ' cmbAno.SelectedValue and cmbMes.SelectedValue directly instead of these locals.
        Dim AnoFicheiro As Integer
        Dim MesFicheiro As Integer
        Dim DescricaoMes As String
        Dim DataRD As String

        AnoFicheiro = CInt(cmbAno.GetItemText(cmbAno.SelectedItem))
        MesFicheiro = CInt(cmbMes.SelectedValue)
        DescricaoMes = cmbMes.GetItemText(cmbMes.SelectedItem)


        ' Year followed by a zero-padded month and day, so a month of 3 and a day of 5 give "03"
        ' and "05" after the four-digit year; used by the fixed-width text formats.
        DataRD = dtpDiaTransferencia.Value.Year & If(dtpDiaTransferencia.Value.Month < 10, "0", "") & dtpDiaTransferencia.Value.Month & If(dtpDiaTransferencia.Value.Day < 10, "0", "") & dtpDiaTransferencia.Value.Day

        ' Filled only by the Case 1 and Case 3 branches, which are the only ones that reach the
        ' WriteAllText after the Select.
        Dim FicheiroCriado As New Text.StringBuilder
        Dim DescrFicheiro As String = ""
        Dim NomeFicheiro As String = ""
        Dim Caminho As String = ""
        Dim DescricaoFicheiros As String = ""

        ' Every branch that leaves early through Exit Sub resets the cursor itself, because the
        ' reset at the end of the method is then skipped.
        Me.Cursor = Cursors.WaitCursor
        ' Holds the codes of the ticked funding sources; the generators receive it as ListaFF to
        ' choose which lines go into the files.
        Dim ListaFF As New List(Of Integer)

        ' DescricaoFicheiros names the output subfolder. Each ticked source adds "FF" plus its
        ' code, and later ones are joined with "_". With made-up codes 7 and 9 for the first and
        ' third boxes, the name becomes "FF7_FF9".
        If chkFF111.Checked Then
            ListaFF.Add(InovarServices.GLOBAL_.FFService.GetFF_111(AnoFicheiro, ""))
            DescricaoFicheiros = "FF" & InovarServices.GLOBAL_.FFService.GetFF_111(AnoFicheiro, "") & ""
        End If

        If chkFF123.Checked Then
            ListaFF.Add(InovarServices.GLOBAL_.FFService.GetFF_123(AnoFicheiro, MesFicheiro, ""))
            If (Trim(DescricaoFicheiros) = "") Then
                DescricaoFicheiros = "FF" & InovarServices.GLOBAL_.FFService.GetFF_123(AnoFicheiro, MesFicheiro, "") & ""
            Else
                DescricaoFicheiros = DescricaoFicheiros & "_FF" & InovarServices.GLOBAL_.FFService.GetFF_123(AnoFicheiro, MesFicheiro, "")
            End If
        End If

        If chkFF242.Checked Then
            ListaFF.Add(GetFF242(cmbAno.SelectedValue))
            If (Trim(DescricaoFicheiros) = "") Then
                DescricaoFicheiros = "FF" & GetFF242(cmbAno.SelectedValue)
            Else
                DescricaoFicheiros = DescricaoFicheiros & "_FF" & GetFF242(cmbAno.SelectedValue)
            End If
        End If


        ' The folders are created one level at a time: the root, BANCO, then "<month
        ' text>-<year>", then the funding-source subfolder that every generator receives as
        ' Caminho.
        Caminho = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
        VerificaExisteDirectoriaECria(Caminho)

        Caminho = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\BANCO"
        VerificaExisteDirectoriaECria(Caminho)

        Caminho = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\BANCO\" & DescricaoMes & "-" & AnoFicheiro
        VerificaExisteDirectoriaECria(Caminho)

        Caminho = Caminho & "\" & DescricaoFicheiros
        VerificaExisteDirectoriaECria(Caminho)

        ' Dots, commas and dashes are stripped so that the fixed-width formats receive only the
        ' digits of the school NIB.
        Dim NIBEscola As String = Replace(Replace(Replace(txtNIBEscola.Text, ".", ""), ",", ""), "-", "")


        ' Amount above which the SEPA choices split the payment into several XMLs. A school whose
        ' NIF equals the hard-coded value gets the lower limit; GeraFicheiroSEPA_Partido and
        ' EnviarFicheiroDGT_SEPA repeat the same two limits, so a change must be made in all three
        ' places.
        Dim ValorMaximo As Double = 500000.0!
        If Pessoal.UserHelper.EscolaNIFEscola = "600021793" Then
            ValorMaximo = 240000.0!
        End If

        ' Only Cases 1 and 3 fall through to the shared write, log and send below; every other
        ' case delegates the work and exits.
        Select Case CInt(cmbTipoFicheiro.SelectedValue)

            ' Cases 1 and 3 build the same normal fixed-width file and differ only in the fixed
            ' four-character bank code and the log description. The school reference is cut to its
            ' first nine characters.
            Case 1
                NomeFicheiro = "AEV.DAT"
                DescrFicheiro = "Ficheiro Único"
                FicheiroCriado = ServicoExportacao.CriaFicheiroBanco_FicheiroNormal(AnoFicheiro, MesFicheiro, ListaFF, "0035", Mid(txtReferenciaEscola.Text, 1, 9), DataRD, NIBEscola, FichBanco.Lista_Vencimentos)


            Case 3
                NomeFicheiro = "AEV.DAT" '' 2022.03.28 - alterado por origem dos uxxx
                DescrFicheiro = "Ficheiro Santander Totta"
                FicheiroCriado = ServicoExportacao.CriaFicheiroBanco_FicheiroNormal(AnoFicheiro, MesFicheiro, ListaFF, "0018", Mid(txtReferenciaEscola.Text, 1, 9), DataRD, NIBEscola, FichBanco.Lista_Vencimentos)


            ' One AEV.DAT per bank, zipped together.
            Case 2

                GeraFicheiroPorBancos(Caminho, ListaFF, Mid(txtReferenciaEscola.Text, 1, 9), DataRD, NIBEscola)
                Me.Cursor = Cursors.Default
                Exit Sub

            ' Case 4 and Case 5 are the non-urgent SEPA variants, and Case 44 and Case 55 are the
            ' urgent ones. For example, with a total of 520 000 to pay under the 500 000 limit,
            ' the split generator runs and deletes the temporary folder first; otherwise a single
            ' XML is made.
            Case 4

                ''Adicionado em 03-12-2015, para poder ser gerado o ficheiro por bancos
                ''01.10.2020 - Alteração porque a Millennium mudou-nos as condições de pagamento 

                If FichBanco.Lista_Vencimentos.Sum(Function(x) x.Valor_Receber) > ValorMaximo Then
                    GeraFicheiroSEPA_Partido(Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, False, True, FichBanco.Lista_Vencimentos)
                Else
                    GeraFicheiroSEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, False)
                End If

                Me.Cursor = Cursors.Default
                Exit Sub

            Case 44

                ''Adicionado em 03-12-2015, para poder ser gerado o ficheiro por bancos
                ''01.10.2020 - Alteração porque a Millennium mudou-nos as condições de pagamento 

                If FichBanco.Lista_Vencimentos.Sum(Function(x) x.Valor_Receber) > ValorMaximo Then
                    GeraFicheiroSEPA_Partido(Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, True, True, FichBanco.Lista_Vencimentos)
                Else
                    GeraFicheiroSEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, True)
                End If

                Me.Cursor = Cursors.Default
                Exit Sub

            ' PS2 text file, built with the bank code taken from the school NIB.
            Case 9
                GeraFicheiroPS2(Caminho, ListaFF, Mid(txtReferenciaEscola.Text, 1, 9), DataRD, NIBEscola)
                Me.Cursor = Cursors.Default
                Exit Sub

            Case 5

                ''Adicionado em 03-12-2015, para poder ser gerado o ficheiro por bancos
                ''01.10.2020 - Alteração porque a Millennium mudou-nos as condições de pagamento 
                If FichBanco.Lista_Vencimentos.Sum(Function(x) x.Valor_Receber) > ValorMaximo Then
                    GeraFicheiroSEPA_Partido(Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, False, True, FichBanco.Lista_Vencimentos)
                Else
                    GeraFicheiroSEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, False)
                End If

                Me.Cursor = Cursors.Default
                Exit Sub

            Case 55

                ''Adicionado em 03-12-2015, para poder ser gerado o ficheiro por bancos
                ''01.10.2020 - Alteração porque a Millennium mudou-nos as condições de pagamento 

                If FichBanco.Lista_Vencimentos.Sum(Function(x) x.Valor_Receber) > ValorMaximo Then
                    GeraFicheiroSEPA_Partido(Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, True, True, FichBanco.Lista_Vencimentos)
                Else
                    GeraFicheiroSEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, True)
                End If

                Me.Cursor = Cursors.Default
                Exit Sub

            ' Case 6 is per-bank SEPA for every bank present, and Case 66 is the same with the
            ' urgent flag.
            Case 6

                GeraFicheiroSepaPorBancos(Caminho, ListaFF, txtReferenciaEscola.Text, False)
                Me.Cursor = Cursors.Default
                Exit Sub

            Case 66

                GeraFicheiroSepaPorBancos(Caminho, ListaFF, txtReferenciaEscola.Text, True)
                Me.Cursor = Cursors.Default
                Exit Sub

            ' The dialog lists the lines by bank; its EscolheuBanco event calls
            ' GeraFicheiroSepaPorBancos_Selecionar with the chosen bank codes, always as
            ' non-urgent.
            Case 666

                Dim Formulario666 As New JEscolheBancosSEPA
                AddHandler Formulario666.EscolheuBanco, AddressOf GeraFicheiroSepaPorBancos_Selecionar
                Formulario666.PopulateForm(FichBanco.Lista_Vencimentos, Caminho, ListaFF, txtReferenciaEscola.Text)
                Formulario666.ShowDialog()
                Me.Cursor = Cursors.Default
                Exit Sub

            ' The DGT dialog gets the file object, the funding sources and the same yyyyMMdd date.
            ' Its EnvioSEPA event later supplies the DGT code and file number to
            ' EnviarFicheiroDGT_SEPA.
            Case 7

                Dim Formulario As New JFicheiroDGT
                Formulario.Ficheiro = FichBanco
                Formulario.listaFF = ListaFF
                Formulario.DataBanco = dtpDiaTransferencia.Value.Year & If(dtpDiaTransferencia.Value.Month < 10, "0", "") & dtpDiaTransferencia.Value.Month & If(dtpDiaTransferencia.Value.Day < 10, "0", "") & dtpDiaTransferencia.Value.Day
                AddHandler Formulario.EnvioSEPA, AddressOf EnviarFicheiroDGT_SEPA
                Formulario.PopulateForm()
                Formulario.ShowDialog()
                Me.Cursor = Cursors.Default
                Exit Sub

            ' The Excel export is built in memory, so the folders created above are not used by
            ' it.
            Case 8
                GeraFicheiroXLS(Caminho, ListaFF)
                Me.Cursor = Cursors.Default
                Exit Sub

            Case 10
                Dim Frm As New JFicheiroSepaMillenium
                Frm.PopulateForm(Caminho, ListaFF, dtpDiaTransferencia.Value.Date)
                ' The dialog supplies two dates, one for the Millennium file and one for the rest.
                ' The work is done in CreateFicheiroEscSecDaldarix.
                AddHandler Frm.EscolheuDatas, AddressOf CreateFicheiroEscSecDaldarix
                Frm.ShowDialog()
                Me.Cursor = Cursors.Default
                Exit Sub

        End Select

        ' Windows-1252 is the server's ANSI code page: not UTF-8, no byte order mark.
        File.WriteAllText(Caminho & "\" & NomeFicheiro, FicheiroCriado.ToString, System.Text.Encoding.GetEncoding(1252))


        ' The generation is logged with the chosen description and the user name built from the
        ' caller's IP address, and the file is then sent for download.
        ServicoBanco.GravaRegistoGerouFicheiroBanco(DescrFicheiro, FichBanco, Nothing, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        SendFile(Caminho & "\" & NomeFicheiro, NomeFicheiro, DownloadContentType.Default)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handler for the date dialog of Case 10. The lines are split into two complementary lists by
    ''' one fixed IBAN prefix plus one fixed BIC prefix, so every line falls into exactly one list.
    ''' The first list gets its own XML dated DataMillenium; the rest go through the split generator
    ''' dated DataOutros.
    ''' </summary>
    Private Sub CreateFicheiroEscSecDaldarix(ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DataMillenium As Date, ByVal DataOutros As Date)
        Dim ListaIbansMilennium As List(Of DTOLinhaFicheiroBanco) = FichBanco.Lista_Vencimentos.Where(Function(x) x._IBANFuncionario.StartsWith("PT500033") AndAlso x._BICSWIFTFuncionario.StartsWith("BCOMPTPL")).ToList
        Dim ListaIbansOutros As List(Of DTOLinhaFicheiroBanco) = FichBanco.Lista_Vencimentos.Where(Function(x) Not (x._IBANFuncionario.StartsWith("PT500033") AndAlso x._BICSWIFTFuncionario.StartsWith("BCOMPTPL"))).ToList
        ' The temporary folder is emptied before use. When the folder does not exist yet, GetFiles
        ' throws and the empty Catch ignores it, so the folder is then created.
        Dim DirTMP As String = Caminho & "\TMP_Ficheiros"

        Dim Caminhoc As String = GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd"
        Dim ReferenciaEscola As String = txtReferenciaEscola.Text
        Try
            For Each fich As String In IO.Directory.GetFiles(DirTMP) ''Ver se já existe, se sim,apagamos
                File.Delete(fich)
            Next
        Catch ex As Exception
        End Try
        VerificaExisteDirectoriaECria(DirTMP)
        Dim NomeficheiroSepaMillennium As String = "MillenniumBCP.xml"
        Dim CaminhoFinalSepaMillennium As String = DirTMP & "\" & NomeficheiroSepaMillennium

        Dim FicheiroCriado As String = ""


        ' The first list is built as sequence 1, non-urgent and not DGT. BuildXml_SEPA returns an
        ' error text, and an empty result means the file was written and validated.
        FicheiroCriado = ServicoExportacao.BuildXml_SEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, UserHelper.EscolaNIFEscola, ReferenciaEscola, txtIban.Text, txtSwift.Text,
                                                          DataMillenium, ListaIbansMilennium, ListaFF, CaminhoFinalSepaMillennium, Caminhoc, 1, False, False)
        ' On errors the partial XML is deleted and nothing is zipped or sent.
        If Trim(FicheiroCriado) <> "" Then
            OpenPopupErrosProgressBar(FicheiroCriado, "ERROS")
            If Dir(CaminhoFinalSepaMillennium) <> "" Then     ''Ver se o ficheiro já foi criado e apagar caso já exista. 27-01-2015
                Kill(CaminhoFinalSepaMillennium)
                Exit Sub
            End If
        Else
            '''ficheiro outros, tudo menos bcp
            GeraFicheiroSEPA_Partido(Caminho, ListaFF, txtReferenciaEscola.Text, DataOutros, txtIban.Text, txtSwift.Text, False, "", "", UserHelper.EscolaNIFEscola, False, False, ListaIbansOutros)
        End If

    End Sub


    ''' <summary>
    ''' Writes one fixed-width AEV.DAT per bank into a subfolder named after the bank. It also puts
    ''' a copy, under the name given by DaNomeBancoParaFicheiro, into TMP_Ficheiros, and then zips
    ''' that folder and sends the zip.
    ''' </summary>
    Private Sub GeraFicheiroPorBancos(ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String, ByVal DataRD As String, ByVal NIBEscola As String)

        Dim FicheiroCriado As New Text.StringBuilder
        Dim NomeFicheiro As String = "AEV.DAT"
        Dim CaminhoBase As String = Caminho


        ' Bank codes already written; a line whose bank is in this list is skipped, so each bank
        ' is handled once, at its first line.
        Dim BancosCriados As New List(Of String)

        Dim dirTMP As String = CaminhoBase & "\TMP_Ficheiros"
        ' GetFiles throws when the folder does not exist yet; the empty Catch ignores that, and
        ' the next line creates the folder.
        Try
            For Each fich As String In IO.Directory.GetFiles(dirTMP) ''Ver se já existe, se sim,apagamos
                File.Delete(fich)
            Next
        Catch ex As Exception
        End Try
        VerificaExisteDirectoriaECria(dirTMP)


        ' For each new bank, the inner loop gathers every line with the same Codigo_Banco, in list
        ' order.
        For Each Linha As DTOLinhaFicheiroBanco In FichBanco.Lista_Vencimentos

            If BancosCriados.Contains(Linha.Codigo_Banco) Then
                Continue For
            End If

            ' Caminho is reused as the bank's own subfolder; CaminhoBase keeps the funding-source
            ' folder for the zip path.
            Caminho = CaminhoBase & "\" & Linha.Nome_Banco
            VerificaExisteDirectoriaECria(Caminho)

            Dim DescricaoBanco As String = DaNomeBancoParaFicheiro(Linha.Nome_Banco)
            Dim listaFuncionariosBanco As New List(Of DTOLinhaFicheiroBanco)

            For Each item As DTOLinhaFicheiroBanco In FichBanco.Lista_Vencimentos
                If item.Codigo_Banco = Linha.Codigo_Banco Then
                    listaFuncionariosBanco.Add(item)
                End If
            Next

            ' The bank's own code is passed as the bank code, unlike Case 1 and Case 3, which pass
            ' a fixed one.
            FicheiroCriado = ServicoExportacao.CriaFicheiroBanco_FicheiroNormal(cmbAno.SelectedValue, cmbMes.SelectedValue, ListaFF, Linha.Codigo_Banco, DescrBancoEscola, DataRD, NIBEscola, listaFuncionariosBanco)

            ' Both copies use code page 1252, like the single-file write in ExportaFicheiro.
            File.WriteAllText(Caminho & "\" & NomeFicheiro, FicheiroCriado.ToString, System.Text.Encoding.GetEncoding(1252))
            File.WriteAllText(dirTMP & "\" & DescricaoBanco, FicheiroCriado.ToString, System.Text.Encoding.GetEncoding(1252))
            BancosCriados.Add(Linha.Codigo_Banco)

        Next

        Dim myFastZip As ICSharpCode.SharpZipLib.Zip.FastZip = New ICSharpCode.SharpZipLib.Zip.FastZip

        Dim NomeFich As String = "Bancos.Zip"

        ' Removing "TMP_Ficheiros" from the temporary path places the zip in the funding-source
        ' folder, so the zip is not inside the folder being zipped.
        Dim NomeZIP As String = Replace(dirTMP, "TMP_Ficheiros", "") & "\" & NomeFich

        ' File.Delete does nothing when the file is missing, so an earlier zip is replaced and a
        ' first run does not fail.
        File.Delete(NomeZIP) ''apagar caso exista zip anterior

        ' Zips every file in the temporary folder, recursing into subfolders, with no file filter.
        myFastZip.CreateZip(NomeZIP, dirTMP, True, "")

        ServicoBanco.GravaRegistoGerouFicheiroBanco("Ficheiro Por Bancos", FichBanco, Nothing, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        SendFile(CaminhoBase & "\" & NomeFich, NomeFich, DownloadContentType.Default)


    End Sub

#End Region

    ''' <summary>
    ''' Empties the bank grid and the log, and resets the twelve total boxes (overall, 111, 123 and
    ''' 242, each with credits, deductions and amount to receive) to the comma-decimal zero.
    ''' </summary>
    Private Sub LimpaRegistos()
        DGBancos.Clear()
        lbLog.Text = ""
        For Each t In {txtTotalAbonos, txtTotalDescontos, txtTotalReceber, txtTotalAbonos111, txtTotalDescontos111, txtTotalReceber111,
                       txtTotalAbonos123, txtTotalDescontos123, txtTotalReceber123, txtTotalAbonos242, txtTotalDescontos242, txtTotalReceber242}
            t.Text = "0,00"
        Next
    End Sub

    ''' <summary>
    ''' Users of the program type get a configuration built on the spot; any other user's
    ''' configuration is looked up by the menu group and descriptive name. Only the PCriar flag of
    ''' that configuration controls whether the generate button is shown.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
        End If
        btGerarFicheiro.Visible = confp.PCriar
    End Sub

    ''' <summary>
    ''' Links the generate button to dirtyWarning and registers GroupBox1 as the set of controls
    ''' whose changes mark the form as dirty.
    ''' </summary>
    Private Sub MenuBanco_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btGerarFicheiro)
        dirtyWarning.SetControlsToHandlerWhenDirty({GroupBox1})
    End Sub

    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged
        ' Tag keeps the last value handled, so selecting the same funding source again does not
        ' refill the grid. Nothing is done during start-up (Inicio) or before FichBanco exists.
        If Inicio OrElse FichBanco Is Nothing OrElse cmbFF.SelectedItem Is Nothing OrElse CStr(cmbFF.Tag) = CStr(cmbFF.SelectedValue) Then Exit Sub
        cmbFF.Tag = cmbFF.SelectedValue
        ' "-99999" is passed when no bank is selected, the same value the search handler uses.
        PreencheGridFicheiro(If(cmbBancos.SelectedItem Is Nothing, "-99999", CStr(cmbBancos.SelectedValue)), True, FichBanco.Lista_Vencimentos)
    End Sub

    ''' <summary>
    ''' On Enter, the school NIB without dots or dashes gives the school IBAN and SWIFT. Fewer than
    ''' 21 characters leaves both boxes as they were.
    ''' </summary>
    Private Sub txtNIBEscola_EnterKeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNIBEscola.EnterKeyDown
        Dim NIB = Replace(Replace(Trim(txtNIBEscola.Text), ".", ""), "-", "")
        If Len(NIB) < 21 Then Exit Sub
        txtIban.Text = ServicoBanco.GetIBAN(NIB)
        txtSwift.Text = ServicoBanco.GetSwift(NIB)
    End Sub

    ''' <summary>
    ''' An empty search shows the full list again.
    ''' </summary>
    Private Sub txtProcuraNome_EnterKeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcuraNome.EnterKeyDown
        If FichBanco Is Nothing Then Exit Sub
        If Trim(txtProcuraNome.Text) = "" Then
            PreencheGridFicheiro("-99999", True, FichBanco.Lista_Vencimentos)
            Exit Sub
        End If
        ' Numeric text matches the process number exactly; any other text matches a
        ' case-insensitive substring of the name. The result is shown with the second argument set
        ' to False.
        Dim Encontrados = FichBanco.Lista_Vencimentos.Where(Function(d) If(IsNumeric(txtProcuraNome.Text), d.Numero_Processo = CInt(txtProcuraNome.Text),
                                                                          UCase(d.Nome_Funcionario).Contains(UCase(Trim(txtProcuraNome.Text))))).ToList()
        PreencheGridFicheiro("-99999", False, Encontrados)
    End Sub

    ''' <summary>One SEPA XML of the month's lines (for the DGT when DGT), checked against its XSD: the errors are shown, else the file is sent.</summary>
    Private Sub GeraFicheiroSEPA(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String, ByVal DataRD As Date,
                                 ByVal IBANEscola As String, ByVal SWIFTEscola As String, ByVal DGT As Boolean, ByVal CodigoDGT As String, ByVal NumeroFicheiroDGT As String,
                                 ByVal NIFEscola As String, ByVal Urgente As Boolean)
        ' The file goes straight into Caminho as "SEPA", then the month text passed through
        ' StripAccents, then the year and ".xml". It is built with sequence number 1 from all of
        ' FichBanco's lines.
        Dim NomeFicheiro As String = "SEPA" & cmbMes.GetItemText(cmbMes.SelectedItem).StripAccents() & Ano & ".xml"
        Dim CaminhoFich As String = Caminho & "\" & NomeFicheiro
        Dim Erros = ServicoExportacao.BuildXml_SEPA(Ano, Mes, NIFEscola, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, FichBanco.Lista_Vencimentos, ListaFF, CaminhoFich,
                                                    GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd", 1, Urgente, DGT)
        ' A non-empty error text means validation failed; the written file is deleted so that no
        ' invalid XML stays in the folder.
        If Trim(Erros) <> "" Then
            OpenPopupErrosProgressBar(Erros, "ERROS")
            If Dir(CaminhoFich) <> "" Then Kill(CaminhoFich)
            Exit Sub
        End If
        ' DGT runs are logged under their own description.
        ServicoBanco.GravaRegistoGerouFicheiroBanco(If(DGT, "Ficheiro SEPA - DGT", "Ficheiro SEPA"), FichBanco, Nothing, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        SendFile(CaminhoFich, NomeFicheiro, DownloadContentType.Default)
    End Sub

    ''' <summary>The lines split in list order into SEPA XMLs of at most 500 000 (240 000 for one school) each, zipped into Bancos.Zip.</summary>
    Private Sub GeraFicheiroSEPA_Partido(ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String, ByVal DataRD As Date, ByVal IBANEscola As String,
                                         ByVal SWIFTEscola As String, ByVal DGT As Boolean, ByVal CodigoDGT As String, ByVal NumeroFicheiroDGT As String, ByVal NIFEscola As String,
                                         ByVal Urgente As Boolean, ByVal ApagaPastaTemporaria As Boolean, ByVal Linhas As List(Of DTOLinhaFicheiroBanco))
        ' Callers clear this folder (ApagaPastaTemporaria True), except
        ' CreateFicheiroEscSecDaldarix, which keeps a file already written there.
        Dim DirTMP As String = Caminho & "\TMP_Ficheiros"
        If ApagaPastaTemporaria AndAlso IO.Directory.Exists(DirTMP) Then
            For Each f In IO.Directory.GetFiles(DirTMP) : File.Delete(f) : Next
        End If
        VerificaExisteDirectoriaECria(DirTMP)
        ' This limit uses the NIF received as an argument, not the one read in ExportaFicheiro.
        Dim ValorMaximo As Double = If(NIFEscola = "600021793", 240000, 500000)
        ' Starts with one empty part, so the first line always has a part to go into.
        Dim Partes As New List(Of List(Of DTOLinhaFicheiroBanco)) From {New List(Of DTOLinhaFicheiroBanco)}
        Dim Acumulado As Double = 0
        ' The running total uses amounts rounded to two places. A new part starts when adding a
        ' line would pass the limit and the current part is not empty; the new total restarts at
        ' that line's amount. With a limit of 500 000 and lines of 300 000, 150 000 and 100 000,
        ' the first two form part 1 and the third starts part 2. A single line above the limit
        ' still gets a part of its own.
        For Each L In Linhas
            Acumulado += Math.Round(L.Valor_Receber, 2)
            If Acumulado > ValorMaximo AndAlso Partes.Last.Count > 0 Then
                Partes.Add(New List(Of DTOLinhaFicheiroBanco)) : Acumulado = Math.Round(L.Valor_Receber, 2)
            End If
            Partes.Last.Add(L)
        Next
        ' Each part becomes "<n>SEPA<month><year>.xml", and n is also passed to BuildXml_SEPA as
        ' the sequence number.
        For Seq = 1 To Partes.Count
            Dim CaminhoFich As String = DirTMP & "\" & Seq & "SEPA" & cmbMes.GetItemText(cmbMes.SelectedItem).StripAccents() & cmbAno.SelectedValue & ".xml"
            Dim Erros = ServicoExportacao.BuildXml_SEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, NIFEscola, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, Partes(Seq - 1), ListaFF,
                                                        CaminhoFich, GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd", Seq, Urgente, DGT)
            ' The first part that fails validation stops the run; parts already written stay in
            ' the folder, but nothing is zipped or sent.
            If Trim(Erros) <> "" Then
                OpenPopupErrosProgressBar(Erros, "ERROS")
                If Dir(CaminhoFich) <> "" Then Kill(CaminhoFich)
                Exit Sub
            End If
        Next
        ZipaEEnvia(DirTMP, "Ficheiro SEPA")
    End Sub

    ''' <summary>
    ''' Shared ending of the multi-file SEPA generators: zip the temporary folder into Bancos.Zip
    ''' one level up, log the run with Descricao, and send the zip.
    ''' </summary>
    Private Sub ZipaEEnvia(ByVal DirTMP As String, ByVal Descricao As String)
        Dim NomeZIP As String = Replace(DirTMP, "TMP_Ficheiros", "") & "\Bancos.Zip"
        ' No error when the file is missing, so a first run works and an older zip is replaced.
        File.Delete(NomeZIP)
        Call New ICSharpCode.SharpZipLib.Zip.FastZip().CreateZip(NomeZIP, DirTMP, True, "")
        ServicoBanco.GravaRegistoGerouFicheiroBanco(Descricao, FichBanco, Nothing, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        SendFile(NomeZIP, "Bancos.Zip", DownloadContentType.Default)
    End Sub

    ''' <summary>One SEPA XML per bank, named after it, zipped into Bancos.Zip.</summary>
    Private Sub GeraFicheiroSepaPorBancos(ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String, ByVal Urgente As Boolean)
        ' Every bank code present in the lines, each once, in order of first appearance.
        GeraFicheiroSepaBancos(FichBanco.Lista_Vencimentos.Select(Function(l) l.Codigo_Banco).Distinct().ToList(), Caminho, ListaFF, DescrBancoEscola, Urgente)
    End Sub

    ''' <summary>
    ''' Handler for the EscolheuBanco event of the bank-choice dialog; it runs only the banks the
    ''' user selected, always non-urgent.
    ''' </summary>
    Private Sub GeraFicheiroSepaPorBancos_Selecionar(ByVal ListaBancos As List(Of String), ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String)
        GeraFicheiroSepaBancos(ListaBancos, Caminho, ListaFF, DescrBancoEscola, False)
    End Sub

    ''' <summary>
    ''' Builds one XML per bank code in Bancos; a code with no lines is skipped instead of producing
    ''' an empty file. Every XML uses sequence 1 and the date and school data from the form.
    ''' </summary>
    Private Sub GeraFicheiroSepaBancos(ByVal Bancos As List(Of String), ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String, ByVal Urgente As Boolean)
        Dim DirTMP As String = Caminho & "\TMP_Ficheiros"
        If IO.Directory.Exists(DirTMP) Then
            For Each f In IO.Directory.GetFiles(DirTMP) : File.Delete(f) : Next
        End If
        VerificaExisteDirectoriaECria(DirTMP)
        For Each Banco In Bancos
            Dim Linhas = FichBanco.Lista_Vencimentos.Where(Function(l) l.Codigo_Banco = Banco).ToList()
            If Linhas.Count = 0 Then Continue For
            ' The ".DAT" in the name from DaNomeBancoParaFicheiro is replaced, so each bank's XML
            ' has the same name as its text file in the per-bank format, with ".xml" instead.
            Dim CaminhoFich As String = DirTMP & "\" & Replace(DaNomeBancoParaFicheiro(Linhas(0).Nome_Banco), ".DAT", ".xml")
            Dim Erros = ServicoExportacao.BuildXml_SEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, UserHelper.EscolaNIFEscola, DescrBancoEscola, txtIban.Text, txtSwift.Text,
                                                        dtpDiaTransferencia.Value.Date, Linhas, ListaFF, CaminhoFich, GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd", 1, Urgente, False)
            ' A validation error stops the loop; banks handled before it keep their files, but no
            ' zip is made.
            If Trim(Erros) <> "" Then
                OpenPopupErrosProgressBar(Erros, "ERROS")
                If Dir(CaminhoFich) <> "" Then Kill(CaminhoFich)
                Exit Sub
            End If
        Next
        ZipaEEnvia(DirTMP, "Ficheiro SEPA Por Bancos")
    End Sub

    ''' <summary>The DGT's SEPA file (JFicheiroDGT's EnvioSEPA): the month's lines, split when above the limit.</summary>
    Private Sub EnviarFicheiroDGT_SEPA(ByVal CodigoDGT As String, ByVal NumeroFicheiro As String)
        ' The event supplies only the DGT code and file number, so the path and the funding-source
        ' list are rebuilt from the form. This path stops at the month folder, without the
        ' funding-source subfolder that ExportaFicheiro adds.
        Dim Caminho = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\BANCO\" & cmbMes.GetItemText(cmbMes.SelectedItem) & "-" & cmbAno.SelectedValue
        VerificaExisteDirectoriaECria(Caminho)
        Dim ListaFF As New List(Of Integer)
        If chkFF111.Checked Then ListaFF.Add(InovarServices.GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, ""))
        If chkFF123.Checked Then ListaFF.Add(InovarServices.GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))
        If chkFF242.Checked Then ListaFF.Add(GetFF242(cmbAno.SelectedValue))
        ' Same rule as ExportaFicheiro: above the school's limit the split generator runs and
        ' clears the temporary folder first; otherwise a single XML is made. Both run with DGT set
        ' to True and are not urgent.
        If FichBanco.Lista_Vencimentos.Sum(Function(x) x.Valor_Receber) > If(UserHelper.EscolaNIFEscola = "600021793", 240000, 500000) Then
            GeraFicheiroSEPA_Partido(Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, True, CodigoDGT, NumeroFicheiro, UserHelper.EscolaNIFEscola, False, True, FichBanco.Lista_Vencimentos)
        Else
            GeraFicheiroSEPA(cmbAno.SelectedValue, cmbMes.SelectedValue, Caminho, ListaFF, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, True, CodigoDGT, NumeroFicheiro, UserHelper.EscolaNIFEscola, False)
        End If
    End Sub

    ''' <summary>The month's lines of the ticked funding sources as an Excel sheet, the amounts as numbers.</summary>
    Private Sub GeraFicheiroXLS(ByVal Caminho As String, ByVal ListaFF As List(Of Integer))
        ' The seven identity columns hold text, and the three amount columns are typed Double so
        ' the sheet holds numbers.
        Dim dt As New DataTable
        For Each c In {"Processo", "Nome", "NIB", "IBAN", "BIC/SWIFT", "Banco", "FF"} : dt.Columns.Add(c) : Next
        For Each c In {"Abonos", "Descontos", "Receber"} : dt.Columns.Add(c, GetType(Double)) : Next
        ' A line is kept when its Fonte_Financiamento contains the text of any chosen code as a
        ' substring; with no box ticked, the sheet has only the header.
        For Each L In FichBanco.Lista_Vencimentos.Where(Function(x) ListaFF.Any(Function(f) InStr(x.Fonte_Financiamento, CStr(f)) > 0))
            dt.Rows.Add(L.Numero_Processo, L.Nome_Funcionario, L.NIB_Funcionario, L._IBANFuncionario, L._BICSWIFTFuncionario, L.Nome_Banco, L.Fonte_Financiamento, L.Valor_Abonos, L.Valor_Descontos, L.Valor_Receber)
        Next
        ServicoBanco.GravaRegistoGerouFicheiroBanco("Ficheiro Excel", FichBanco, Nothing, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        ' The sheet goes to the browser from memory; nothing is written under Caminho.
        SendFile(dt.ExportToNewByteArrayExcel(), "FicheiroBanco_" & cmbMes.GetItemText(cmbMes.SelectedItem) & ".xls", DownloadContentType.Excel)
    End Sub

    ''' <summary>The PS2 file: the fixed-width transfer file of every bank in one text file, PS2.TXT.</summary>
    Private Sub GeraFicheiroPS2(ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String, ByVal DataRD As String, ByVal NIBEscola As String)
        ' The bank code is the first four characters of the school NIB, and all of FichBanco's
        ' lines go into the one file.
        Dim Ficheiro = ServicoExportacao.CriaFicheiroBanco_FicheiroNormal(cmbAno.SelectedValue, cmbMes.SelectedValue, ListaFF, Mid(NIBEscola, 1, 4), DescrBancoEscola, DataRD, NIBEscola, FichBanco.Lista_Vencimentos)
        ' Code page 1252, like the other fixed-width files; the file is left in the funding-source
        ' folder and then sent.
        File.WriteAllText(Caminho & "\PS2.TXT", Ficheiro.ToString, System.Text.Encoding.GetEncoding(1252))
        ServicoBanco.GravaRegistoGerouFicheiroBanco("Ficheiro PS2", FichBanco, Nothing, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        SendFile(Caminho & "\PS2.TXT", "PS2.TXT", DownloadContentType.Default)
    End Sub

End Class
