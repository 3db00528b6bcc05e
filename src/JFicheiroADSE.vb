' Builds, validates and delivers the ADSE export XML file for one pay month, either for a single
' funding source or for all of them. The caller sets AnoVencimento, MesVencimento,
' NomeMesVencimento and FicheiroADSE, then calls PopulateForm to label the radio buttons. Checking
' a button calls CriaFicheiroADSE with that source's code, or 0 for all. That method totals the
' lines, has ExportacoesService write the file and checks it against XSD files. On errors it
' prints them to a PDF and deletes the file; otherwise it records the generation through
' ADSEService and sends the XML to the user.
Option Compare Text

Imports System.ComponentModel
Imports System.Text
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDal.Utils
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarServices.CrystalReportsExtensions

Public Class JFicheiroADSE
    Inherits FormBase

    ''' <summary>
    ''' ServicoExp writes and validates the XML file, and ServicoADSE records that it was generated.
    ''' </summary>
    Dim ServicoExp As New ExportacoesService
    Dim ServicoADSE As New ADSEService
        
    ''' <summary>
    ''' These three fields must be set before PopulateForm runs or any button is checked, because
    ''' the title, the labels, the file name and the folder all use them.
    ''' </summary>
    Public AnoVencimento As Integer
    Public MesVencimento As Integer
    Public NomeMesVencimento As String

    ''' <summary>
    ''' Supplies Numero_Ficheiro, Codigo_Servico and the lines in FicheiroADSE_Valores, so it must
    ''' be set before any radio button is checked.
    ''' </summary>
    Private _FicheiroADSE As DTOFicheiroADSE

    <Browsable(False)> _
    Public Property FicheiroADSE() As DTOFicheiroADSE
        Get
            Return Me._FicheiroADSE
        End Get
        Set(value As DTOFicheiroADSE)
            Me._FicheiroADSE = value
        End Set
    End Property

    ''' <summary>
    ''' The labels show the actual funding source codes for the year; the "all" label lists the 111,
    ''' 123 and 242 codes from the services.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Me.Text = "FICHEIRO EXPORTAÇÃO ADSE " & NomeMesVencimento & " - " & AnoVencimento

        rbtFF242.Text = "Só Fonte Financiamento " & UtilVencimentosService.GetFF242(AnoVencimento)
        rbtFFTodas.Text = "Fonte Financiamento " & FFService.GetFF_111(AnoVencimento, "") & ", " & FFService.GetFF_123(AnoVencimento, MesVencimento, "") & " e " & UtilVencimentosService.GetFF242(AnoVencimento)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CriaFicheiroADSE(FonteFinanc As Integer)

        Dim NumeroFicheiro As String
        Dim NomeFicheiro As String
        Dim DirectorioFicheiro As String
        Dim ErrosXML As StringBuilder
        Dim Caminho As String = ""
        Dim TotalDescontosAposentacao As Double
        Dim TotalContribuicoesAposentados As Double
        Dim TotalDescontosNormais As Double
        Dim TotalContribuicoesNormais As Double
        Dim Numero_Docentes As Integer
        Dim ValorTotDescontados As Double
        Dim ValorTotContribuicoes As Double
        Dim Linha As DTOLinhaFicheiroADSE
        Dim MesVencimentoADSE As Integer

        ' Pads to two digits: 7 becomes "07" and 12 stays "12".
        NumeroFicheiro = If(FicheiroADSE.Numero_Ficheiro < 10, "0", "") & FicheiroADSE.Numero_Ficheiro

        ' verificar se o mês vencimento é 13 ou 14 converte para 12
        MesVencimentoADSE = MesVencimento
        ' Additional months above 12 are mapped by the service to a normal month, so the file name
        ' always carries a month number the service accepts.
        If MesVencimentoADSE > 12 Then
            MesVencimentoADSE = UtilVencimentosService.GetMesNormalDoMesAdicional(MesVencimento)
        End If

        ' For example, month 3 and file number 7 give "FD_<year>03_<service code>_07.xml".
        NomeFicheiro = "FD_" & AnoVencimento & (If(MesVencimentoADSE < 10, "0", "") & MesVencimentoADSE) & "_" & FicheiroADSE.Codigo_Servico & "_" & NumeroFicheiro & ".xml"

        ' Prepara directoria temporária para gravar ficheiro de exportação
        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
        ' Each folder level is created in turn, ending in a folder named after the month name and
        ' year.
        Utils.VerificaExisteDirectoriaECria(Caminho)

        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\ADSE"
        Utils.VerificaExisteDirectoriaECria(Caminho)

        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\ADSE\" & NomeMesVencimento & "-" & AnoVencimento & ""
        Utils.VerificaExisteDirectoriaECria(Caminho)

        ' A code of 0 means all sources, so that file stays in the month folder without a
        ' subfolder.
        If FonteFinanc <> 0 Then
            Caminho = Caminho & "\" & FonteFinanc
            Utils.VerificaExisteDirectoriaECria(Caminho)
        End If

        ' Any earlier file with the same name is deleted so the new export replaces it.
        If Dir(Caminho & "\" & NomeFicheiro) <> "" Then
            Kill(Caminho & "\" & NomeFicheiro)
        End If

        TotalDescontosAposentacao = 0
        TotalDescontosNormais = 0
        TotalContribuicoesAposentados = 0
        TotalContribuicoesNormais = 0
        Numero_Docentes = 0

        ' For a single source, only lines whose Fonte_Financiamento contains its code are counted,
        ' using that source's own columns. The Case Else branch, reached with 0, counts every line
        ' with its final values. A Tipo_Movimento of 0 adds to the normal totals; any other value
        ' adds to the retirement totals.
        For Each Linha In FicheiroADSE.FicheiroADSE_Valores
            Select Case FonteFinanc
                Case FFService.GetFF_111(AnoVencimento, "")
                    ' InStr does a substring match, and Option Compare Text makes it
                    ' case-insensitive.
                    If InStr(Linha.Fonte_Financiamento, FFService.GetFF_111(AnoVencimento, "")) <> 0 Then
                        If Linha.Tipo_Movimento = 0 Then
                            TotalDescontosNormais += Linha.Desconto111_Valor
                            TotalContribuicoesNormais += Linha.Contrib111_Valor
                        Else
                            TotalDescontosAposentacao += Linha.Desconto111_Valor
                            TotalContribuicoesAposentados += Linha.Contrib111_Valor
                        End If
                        ' Numero_Docentes counts matching lines, not distinct people.
                        Numero_Docentes += 1
                    End If
                Case FFService.GetFF_123(AnoVencimento, MesVencimento, "")
                    If InStr(Linha.Fonte_Financiamento, FFService.GetFF_123(AnoVencimento, MesVencimento, "")) <> 0 Then
                        If Linha.Tipo_Movimento = 0 Then
                            TotalDescontosNormais += Linha.Desconto123_Valor
                            TotalContribuicoesNormais += Linha.Contrib123_Valor
                        Else
                            TotalDescontosAposentacao += Linha.Desconto123_Valor
                            TotalContribuicoesAposentados += Linha.Contrib123_Valor
                        End If
                        Numero_Docentes += 1
                    End If
                Case UtilVencimentosService.GetFF242(AnoVencimento)
                    If InStr(Linha.Fonte_Financiamento, UtilVencimentosService.GetFF242(AnoVencimento)) <> 0 Then
                        If Linha.Tipo_Movimento = 0 Then
                            TotalDescontosNormais += Linha.Desconto242_Valor
                            TotalContribuicoesNormais += Linha.Contrib242_Valor
                        Else
                            TotalDescontosAposentacao += Linha.Desconto242_Valor
                            TotalContribuicoesAposentados += Linha.Contrib242_Valor
                        End If
                        Numero_Docentes += 1
                    End If
                Case Else
                    If Linha.Tipo_Movimento = 0 Then
                        TotalDescontosNormais += Linha.Desconto_Final
                        TotalContribuicoesNormais += Linha.Contribuicao_Final
                    Else
                        TotalDescontosAposentacao += Linha.Desconto_Final
                        TotalContribuicoesAposentados += Linha.Contribuicao_Final
                    End If
                    Numero_Docentes += 1
            End Select

        Next

        ' The net values are normal minus retirement, rounded to 2 places; for example, normal
        ' 1000.50 and retirement 200.25 give 800.25.
        ValorTotDescontados = GLOBAL_.UtilService.Arredonda(TotalDescontosNormais - TotalDescontosAposentacao, 2)
        ValorTotContribuicoes = GLOBAL_.UtilService.Arredonda(TotalContribuicoesNormais - TotalContribuicoesAposentados, 2)

        ' The service returns the full path of the written file, and the steps below validate,
        ' delete or send that path.
        Caminho = ServicoExp.CriaFicheiroExportacaoADSE(AnoVencimento, MesVencimento, Caminho, NomeFicheiro, FicheiroADSE, NumeroFicheiro, Numero_Docentes, ValorTotDescontados, ValorTotContribuicoes, FonteFinanc)

        '-----------------------------------------------------
        'código para validar o XML gerado
        '-----------------------------------------------------
        DirectorioFicheiro = Utils.GetPhysicalWebPath(Me) & "ADSE_Util\ADSEXSD"

        ' An empty result means the file passed validation against the XSD files in
        ' ADSE_Util\ADSEXSD.
        ErrosXML = ServicoExp.ValidaFicheiroADSE_XML(Caminho, DirectorioFicheiro)

        ' se tem erros apresenta-os em listagem crystal
        If ErrosXML.Length <> 0 Then

            ' On errors the invalid file is deleted, and Exit Sub skips recording and sending it.
            ImprimeErrosXML(ErrosXML)

            ' apaga ficheiro gerado
            If Dir(Caminho) <> "" Then
                Kill(Caminho)
            End If

            Exit Sub

        End If

        ' The generation is recorded only for a file that passed validation, together with a user
        ' name built from the caller's IP.
        ServicoADSE.GravaRegistoGerouFicheiroADSE(FicheiroADSE, _
                Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        ' Envia ficheiro para o utilizador
        SendFile(Caminho, NomeFicheiro, DownloadContentType.Xml)
        
    End Sub

    ''' <summary>
    ''' Turns the validation messages into a PDF and sends it to the user.
    ''' </summary>
    Private Sub ImprimeErrosXML(ErrosXML As StringBuilder)
        Dim dt = New DataTable
        Dim sExportStream As Stream

        Me.Cursor = Cursors.WaitCursor

        ' fazer as colunas necessárias ao relatório
        dt.Columns.Add("Tipo", GetType(String))
        ' These columns suit the shared error report; here one row carries all the error text in
        ' Observacoes, with Tipo and Nome empty and Processo set to 0.
        dt.Columns.Add("Processo", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Observacoes", GetType(String))

        ' popular as linhas
        dt.Rows.Add("", 0, "", ErrosXML.ToString)
        dt.AcceptChanges()

        Using eReport = New PE068_Relatorio_Erros_Texto()
            ' Subreport 0 gets the logos and subreport 1 gets the header fields. Each value is
            ' wrapped in single quotes so the report reads it as a string literal.
            eReport.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable())
            eReport.Database.Tables(0).SetDataSource(dt)

            eReport.DataDefinition.FormulaFields("OrigemRelatorio").Text = "'FICHEIRO ADSE'"

            ' preparar dados do cabeçalho e passar para o relatório
            eReport.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE068'"
            eReport.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            eReport.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            eReport.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            eReport.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The PDF is sent under a random GUID name.
            sExportStream = eReport.ExportToStream(DownloadContentType.Pdf.ToCrystalFormat())

            'Starts to send the file to the client automatically.
            SendFile(sExportStream, Guid.NewGuid.ToString & ".pdf", DownloadContentType.Pdf)
        End Using

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a button loses its check, so the check on Checked lets only
    ''' the newly selected button build a file.
    ''' </summary>
    Private Sub rbtFF111_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF111.CheckedChanged
        If rbtFF111.Checked Then
            CriaFicheiroADSE(FFService.GetFF_111(AnoVencimento, ""))
        End If
    End Sub

    ''' <summary>
    ''' Passes the 123 source code, which also depends on the month.
    ''' </summary>
    Private Sub rbtFF123_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF123.CheckedChanged
        If rbtFF123.Checked Then
            CriaFicheiroADSE(FFService.GetFF_123(AnoVencimento, MesVencimento, ""))
        End If
    End Sub

    ''' <summary>
    ''' Passes the 242 source code for the year.
    ''' </summary>
    Private Sub rbtFF242_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF242.CheckedChanged
        If rbtFF242.Checked Then
            CriaFicheiroADSE(UtilVencimentosService.GetFF242(AnoVencimento))
        End If
    End Sub

    Private Sub rbtFFTodas_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFFTodas.CheckedChanged
        If rbtFFTodas.Checked Then
            ' Passing 0 selects the Case Else totals, which cover every line.
            CriaFicheiroADSE(0)
        End If
    End Sub
End Class
