' Builds, validates and offers for download an XML export file for one pay period, optionally
' limited to one funding source. The caller sets AnoVencimento, MesVencimento and
' NomeMesVencimento and then calls PopulateForm, which keeps the file data and labels the options.
' Selecting a radio button passes a funding-source code, or 0 for all, to CriaFicheiroADM. That
' method names the file, prepares its folder and totals the line discounts. It then has ADMService
' write the file and check it against XSD. On errors it sends an error PDF and deletes the file;
' otherwise it records the generation and sends the file.
Imports Gizmox.WebGUI.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Drawing
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Ext
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOsPESSOAL
Imports InovarMais.Core.Web

Public Class JFicheiroADM
    Inherits FormBase
    ''' <summary>
    ''' Writes, validates and records the export file.
    ''' </summary>
    Private sADM As New ADMService
    ''' <summary>
    ''' AnoVencimento, MesVencimento and NomeMesVencimento must be set before PopulateForm, because
    ''' they feed the title, labels, file name and folder path.
    ''' </summary>
    Public AnoVencimento As Integer
    Public MesVencimento As Integer
    Public NomeMesVencimento As String
    ''' <summary>
    ''' Set by PopulateForm and read by CriaFicheiroADM, so a selection made before PopulateForm
    ''' runs would find it Nothing.
    ''' </summary>
    Private _FicheiroADM As DTOFicheiroADM


    Public Sub PopulateForm(ByVal FicheiroADM As DTOFicheiroADM)
        Me.Cursor = Cursors.WaitCursor
        _FicheiroADM = FicheiroADM
        Me.Text = "FICHEIRO EXPORTAÇÃO ADM " & NomeMesVencimento & " - " & AnoVencimento
        rbtFF242.Text = "Só Fonte Financiamento " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
        ' The label for all sources lists the three codes returned for the year; the 123 code also
        ' depends on the month.
        rbtFFTodas.Text = "Fonte Financiamento " & FFService.GetFF_111(AnoVencimento, "") & ", " & FFService.GetFF_123(AnoVencimento, MesVencimento, "") & " e " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A FonteFinanc of 0 keeps the file in the month folder; any other value adds a subfolder
    ''' named by that code.
    ''' </summary>
    Private Sub CriaFicheiroADM(ByVal FonteFinanc As Integer)

        ' Pads to two digits: 7 gives "07" and 12 stays "12"; 100 or more is left as is.
        Dim NumeroFicheiroString As String = If(_FicheiroADM._NumeroFicheiro < 10, "0", "") & _FicheiroADM._NumeroFicheiro
        Dim MesVencimentoNormal As Integer
        ' Months above 12 are mapped by the service to a normal month, so the file name always
        ' gets a calendar month.
        If MesVencimento > 12 Then
            MesVencimentoNormal = InovarServices.Pessoal.UtilVencimentosService.GetMesNormalDoMesAdicional(MesVencimento)
        Else
            MesVencimentoNormal = MesVencimento
        End If
        Dim MesVencimentoXString As String = If(MesVencimentoNormal < 10, "0", "") & MesVencimentoNormal
        ' With year 2020, month 3 and number 7, the name is "FD_202003_" & _CodigoServico &
        ' "_07.xml".
        Dim NomeFicheiro As String = "FD_" & AnoVencimento & MesVencimentoXString & "_" & _FicheiroADM._CodigoServico & "_" & NumeroFicheiroString & ".xml"
        Dim Caminho As String = ""
        'CRIA DIRECTORIA FICHEIROS VENCIMENTOS\ADM\TIPO VENCIMENTO-ANO
        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
        ' Each folder level is created in turn, so the parent exists before its child.
        Utils.VerificaExisteDirectoriaECria(Caminho)
        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\ADM"
        Utils.VerificaExisteDirectoriaECria(Caminho)
        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\ADM\" & NomeMesVencimento & "-" & AnoVencimento & ""
        Utils.VerificaExisteDirectoriaECria(Caminho)
        If FonteFinanc <> 0 Then
            Caminho = Caminho & "\" & FonteFinanc
            Utils.VerificaExisteDirectoriaECria(Caminho)
        End If
        ' Removes any earlier file of the same name, so generating again replaces it.
        If Dir(Caminho & "\" & NomeFicheiro) <> "" Then Kill(Caminho & "\" & NomeFicheiro)

        'Ler Total Descontos 111
        Dim NumeroTotalProcessos As Integer = 0
        Dim TotalDescontos111Credito As Double = 0
        Dim TotalDescontos111Debito As Double = 0
        ' Select Case compares FonteFinanc with each code in order, and the first match wins. Case
        ' Else counts every line with _DescontoFinal and applies no source filter.
        For Each FicheiroADMValores As DTOLinhaFicheiroADM In _FicheiroADM._FicheiroADMValores
            Select Case FonteFinanc
                Case FFService.GetFF_111(AnoVencimento, "")
                    ' InStr with CompareMethod.Text needs the line's source text to contain the
                    ' code, ignoring case. Lines without it add nothing and are not counted as
                    ' processes.
                    If InStr(FicheiroADMValores._FonteFinanciamento, FFService.GetFF_111(AnoVencimento, ""), CompareMethod.Text) <> 0 Then
                        If FicheiroADMValores._TipoMovimento = [Enum].TipoMovimento.Credito Then
                            TotalDescontos111Credito = TotalDescontos111Credito + FicheiroADMValores._Desconto111Valor
                        Else
                            TotalDescontos111Debito = TotalDescontos111Debito + FicheiroADMValores._Desconto111Valor
                        End If
                        NumeroTotalProcessos = NumeroTotalProcessos + 1
                    End If
                ' Same pattern with _Desconto123Valor; every branch adds to the 111-named totals
                ' regardless of source.
                Case FFService.GetFF_123(AnoVencimento, MesVencimento, "")
                    If InStr(FicheiroADMValores._FonteFinanciamento, FFService.GetFF_123(AnoVencimento, MesVencimento, ""), CompareMethod.Text) <> 0 Then
                        If FicheiroADMValores._TipoMovimento = [Enum].TipoMovimento.Credito Then
                            TotalDescontos111Credito = TotalDescontos111Credito + FicheiroADMValores._Desconto123Valor
                        Else
                            TotalDescontos111Debito = TotalDescontos111Debito + FicheiroADMValores._Desconto123Valor
                        End If
                        NumeroTotalProcessos = NumeroTotalProcessos + 1
                    End If
                Case InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
                    If InStr(FicheiroADMValores._FonteFinanciamento, InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento), CompareMethod.Text) <> 0 Then
                        If FicheiroADMValores._TipoMovimento = [Enum].TipoMovimento.Credito Then
                            TotalDescontos111Credito = TotalDescontos111Credito + FicheiroADMValores._Desconto242Valor
                        Else
                            TotalDescontos111Debito = TotalDescontos111Debito + FicheiroADMValores._Desconto242Valor
                        End If
                        NumeroTotalProcessos = NumeroTotalProcessos + 1
                    End If
                Case Else
                    If FicheiroADMValores._TipoMovimento = [Enum].TipoMovimento.Credito Then
                        TotalDescontos111Credito = TotalDescontos111Credito + FicheiroADMValores._DescontoFinal
                    Else
                        TotalDescontos111Debito = TotalDescontos111Debito + FicheiroADMValores._DescontoFinal
                    End If
                    NumeroTotalProcessos = NumeroTotalProcessos + 1
            End Select

        Next

        ' The net value is credits minus debits, rounded to 2 places: credits 300.50 and debits
        ' 120.25 give 180.25.
        Dim TotalDescontos111 As Double = GLOBAL_.UtilService.Arredonda((TotalDescontos111Credito - TotalDescontos111Debito), 2)

        Dim CaminhoEficheiro As String = ""
        ' Returns the full path of the written file, which is later validated, deleted or sent.
        CaminhoEficheiro = sADM.CriaFicheiroExportacaoADM(AnoVencimento, MesVencimento, Caminho, NomeFicheiro, _FicheiroADM, NumeroFicheiroString, NumeroTotalProcessos, TotalDescontos111, FonteFinanc)
        'VALIDAR FICHEIRO CRIADO POR XSD

        Dim CaminhoXSD As String = Utils.GetPhysicalWebPath(Me) & "ADSE_Util\ADMXSD"
        ' An empty builder means the file passed validation.
        Dim ErrosXML As System.Text.StringBuilder = sADM.ValidaFicheiroADM_XML(CaminhoEficheiro, CaminhoXSD)


        ' On failure the file is deleted after the report, so no invalid file stays on disk. On
        ' success the generation is recorded with the user's IP before the download is sent.
        If ErrosXML.Length <> 0 Then
            'IMPRIMIR ERRO E APAGAR FICHEIRO CRIADO
            ImprimeErrosXML(ErrosXML)
            If Dir(CaminhoEficheiro) <> "" Then Kill(CaminhoEficheiro)
        Else
            'Regista que o ficheiro foi gerado e o ip do computador que o gerou
            sADM.GravaRegistoGerouFicheiroADM(_FicheiroADM, UserHelper.LogUtilizadorIP)
            'Abre download
            SendFile(CaminhoEficheiro, NomeFicheiro, DownloadContentType.Auto)
        End If

    End Sub

    ''' <summary>
    ''' Puts the whole error text into one row's Observacoes column; the other columns hold blank or
    ''' zero values.
    ''' </summary>
    Private Sub ImprimeErrosXML(ByVal ErrosXML As System.Text.StringBuilder)
        Dim MyTable As New DataTable
        Me.Cursor = Cursors.WaitCursor
        MyTable.Columns.Add("Tipo", GetType(System.String))
        MyTable.Columns.Add("Processo", GetType(System.Int32))
        MyTable.Columns.Add("Nome", GetType(System.String))
        MyTable.Columns.Add("Observacoes", GetType(System.String))
        MyTable.Rows.Add(New Object() {"", 0, "", ErrosXML.ToString})
        MyTable.AcceptChanges()

        ' Using disposes the report once it has been exported.
        Using report As New PE068_Relatorio_Erros_Texto()

            report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            report.Database.Tables(0).SetDataSource(MyTable)
            report.DataDefinition.FormulaFields("OrigemRelatorio").Text = "'FICHEIRO ADM'"
            ' Formula values are wrapped in single quotes so the report reads them as string
            ' literals; school details go through FazTexto first.
            report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE068" & "'"
            report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"
            ' A new GUID gives each error PDF a unique name.
            SendFile(report.ExportToStream(InovarServices.CrystalReportsExtensions.CrystalReportsExtensions.ToCrystalFormat(InovarMais.Core.Shared.DownloadContentType.Pdf)), Guid.NewGuid.ToString() & ".pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
        End Using
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked; the Checked test makes only the newly
    ''' selected button generate a file.
    ''' </summary>
    Private Sub rbtFF111_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF111.CheckedChanged
        If rbtFF111.Checked Then CriaFicheiroADM(FFService.GetFF_111(AnoVencimento, ""))
    End Sub

    Private Sub rbtFF123_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF123.CheckedChanged
        If rbtFF123.Checked Then CriaFicheiroADM(FFService.GetFF_123(AnoVencimento, MesVencimento, ""))
    End Sub

    Private Sub rbtFF242_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF242.CheckedChanged
        If rbtFF242.Checked Then CriaFicheiroADM(InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento))
    End Sub

    Private Sub rbtFFTodas_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFFTodas.CheckedChanged
        ' 0 sends control to Case Else, so every line is totalled.
        If rbtFFTodas.Checked Then CriaFicheiroADM(0)
    End Sub
End Class
