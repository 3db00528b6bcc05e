' Generates the school's monthly Social Security export files for one payroll month and sends them
' to the browser. The caller sets AnoVencimento, MesVencimento, NomeMesVencimento and FicheiroSS,
' then calls PopulateForm, which loads the school record into the text boxes. The save button
' validates those fields, writes them back to the school record, collects the distinct
' contribution rates and builds the output folder. It then picks the generator by period:
' TrataFicheiroSS before July 2016, TrataFicheiroSS_ApartirJulho2016 from then on. Both can
' produce one file per rate, zipped, instead of a single file.
Imports Pessoal.GlobalImports.Utils
Imports Pessoal.UserHelper
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class JFicheiroSS
    Inherits InovarMais.Core.Web.FormBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Service instances live as long as the form; ServicoEscola reads and saves the school record,
    ''' ServicoExp builds file contents and ServicoSS records that a file was generated.
    ''' </summary>
    Private ServicoEscola As New DadosEscolaService()
    Private ServicoSS As New SegurancaSocialService()
    Private ServicoExp As New ExportacoesService()

    ''' <summary>
    ''' Set by the caller before PopulateForm; they drive the title, folder names, file names and
    ''' the format choice.
    ''' </summary>
    Public AnoVencimento, MesVencimento As Integer
    Public NomeMesVencimento As String

    ''' <summary>
    ''' Filled by PopulateForm and reused by BtGravar_Click, so the save handler depends on
    ''' PopulateForm having run first.
    ''' </summary>
    Dim DEscola As DTODadosEscolaInovarPessoal = Nothing

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    ''' <summary>
    ''' Hidden from the designer's property grid; its FicheiroSS_Valores lines supply the rates and
    ''' values written to every file.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property FicheiroSS As DTOFicheiroSS

    ''' <summary>
    ''' Needs IDDaEscola and the public period fields already set; shows the stored Social Security
    ''' code, number, description and school NIF for editing.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        Me.Text = "FICHEIRO SEGURANÇA SOCIAL " & NomeMesVencimento & " - " & AnoVencimento

        txtCodigoSS.Validator = PositiveInteger()
        txtNumeroSS.Validator = PositiveInteger()
        txtNIF.Validator = PositiveInteger()

        DEscola = ServicoEscola.DaDadosEscola(IDDaEscola)

        txtCodigoSS.Text = DEscola.Codigo_SS
        txtNumeroSS.Text = DEscola.Numero_SS
        txtNomeSS.Text = DEscola.Descricao_SS
        txtNIF.Text = DEscola.NIF_Escola

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Validates top to bottom and stops at the first failure with a message, so nothing is saved
    ''' or generated unless every field passes.
    ''' </summary>
    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtGravar.Click

        If Trim(txtCodigoSS.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou o Código para a Seg. Social" & "")
            Exit Sub
        End If

        If Not IsNumeric(txtCodigoSS.Text) Then
            MostraMessageBox("Validação de Campos", "Código para a Seg. Social inválido")
            Exit Sub
        End If

        If Trim(txtNumeroSS.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou o Número da Seg. Social" & "")
            Exit Sub
        End If

        If Not IsNumeric(txtNumeroSS.Text) Then
            MostraMessageBox("Validação de Campos", "Número da Seg. Social inválido")
            Exit Sub
        End If

        If Trim(txtNomeSS.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou a Descrição para a Seg. Social" & "")
            Exit Sub
        End If

        If Trim(txtNIF.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou o NIF da Escola" & "")
            Exit Sub
        End If

        If Not IsNumeric(txtNIF.Text) Then
            MostraMessageBox("Validação de Campos", "NIF da Escola inválido")
            Exit Sub
        End If

        ' IsNumeric has already passed, so CInt only receives numeric text here.
        If Not UtilService.ValidaNIF(CInt(txtNIF.Text)) Then
            MostraMessageBox("Validação de Campos", "NIF da Escola inválido")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        'GRAVA CONSTANTES PARA O REPORT
        DEscola.Codigo_SS = txtCodigoSS.Text
        ' Saving these values means the next PopulateForm shows what was used for this file.
        DEscola.Descricao_SS = txtNomeSS.Text
        DEscola.Numero_SS = txtNumeroSS.Text
        DEscola.NIF_Escola = txtNIF.Text

        ServicoEscola.GravaDadosEscola(DEscola, UserHelper.LogUtilizadorIP)

        Dim CodigoFonte As Integer = 0

        ' Accents are removed from the description before it goes into the file.
        Dim NomeSS As String = UtilService.TiraAcentos(txtNomeSS.Text)

        ' Requested widths are 4 for the code and 11 for the number, with "0" as the fill
        ' character.
        Dim CodigoSS As String = UtilService.ColocaValoresParaPreencheString_Esquerda(txtCodigoSS.Text, 4, "0")
        Dim NumeroSS As String = UtilService.ColocaValoresParaPreencheString_Esquerda(txtNumeroSS.Text, 11, "0")

        ' Months above 12 are mapped to a regular month through UtilVencimentosService; the result
        ' becomes two digits, e.g. 3 gives "03" and 11 gives "11".
        Dim mesNormal As Integer = MesVencimento
        If mesNormal > 12 Then
            mesNormal = UtilVencimentosService.GetMesNormalDoMesAdicional(MesVencimento)
        End If
        Dim MesFinal As String = If(mesNormal < 10, "0", "") & mesNormal

        Dim ListaTaxas As New List(Of Double)()
        For Each ficheiroValores As DTOLinhaFicheiroSS In FicheiroSS.FicheiroSS_Valores
            ' Each line's rate is employee plus entity rate rounded to 2 decimals, e.g. 11 + 23.75
            ' = 34.75; duplicates are skipped and first-seen order is kept.
            Dim taxa As Double = UtilService.Arredonda(ficheiroValores.Taxa_Funcionario + ficheiroValores.Taxa_Entidade, 2)
            If Not ListaTaxas.Contains(taxa) Then
                ListaTaxas.Add(taxa)
            End If
        Next

        ' Each level of FICHEIROS VENCIMENTOS/SS/<month name>-<year> is created in turn under the
        ' site's physical path.
        Dim CaminhoRaiz As String = GetPhysicalWebPath(Me) & "/FICHEIROS VENCIMENTOS"
        VerificaExisteDirectoriaECria(CaminhoRaiz)

        CaminhoRaiz = GetPhysicalWebPath(Me) & "/FICHEIROS VENCIMENTOS/SS"
        VerificaExisteDirectoriaECria(CaminhoRaiz)

        CaminhoRaiz = GetPhysicalWebPath(Me) & "/FICHEIROS VENCIMENTOS/SS/" & NomeMesVencimento & "-" & AnoVencimento & ""
        VerificaExisteDirectoriaECria(CaminhoRaiz)

        If (CodigoFonte <> 0) Then
            CaminhoRaiz = CaminhoRaiz & "/" & CodigoFonte & ""
            VerificaExisteDirectoriaECria(CaminhoRaiz)
        End If

        ' Years before 2016 and January to June 2016 use the older format; later 2016 months and
        ' later years use the newer one. The 2016 test uses MesVencimento, so values above 12 fall
        ' to Case Else.
        Select Case AnoVencimento
            Case < 2016
                TrataFicheiroSS(CaminhoRaiz, ListaTaxas, MesFinal, CodigoSS, NomeSS, NumeroSS, CodigoFonte)
            Case 2016
                Select Case MesVencimento
                    Case 1, 2, 3, 4, 5, 6
                        TrataFicheiroSS(CaminhoRaiz, ListaTaxas, MesFinal, CodigoSS, NomeSS, NumeroSS, CodigoFonte)
                    Case Else
                        TrataFicheiroSS_ApartirJulho2016(CaminhoRaiz, ListaTaxas, MesFinal, CodigoSS, NomeSS, NumeroSS, CodigoFonte)
                End Select
            Case Else
                TrataFicheiroSS_ApartirJulho2016(CaminhoRaiz, ListaTaxas, MesFinal, CodigoSS, NomeSS, NumeroSS, CodigoFonte)
        End Select

        'Grava Alteração
        ServicoSS.GravaRegistoGerouFicheiroSS(FicheiroSS, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Older format. In per-rate mode it writes one file per rate into a Taxas subfolder and
    ''' downloads them zipped; otherwise it writes and downloads a single text file.
    ''' </summary>
    Private Sub TrataFicheiroSS(ByVal Caminho As String, ByVal Ltaxas As List(Of Double), ByVal MesCompleto As String, ByVal CodigoSS As String, ByVal NomeSS As String, ByVal NumeroSS As String, ByVal FF As Integer)

        Dim NomeFicheiro As String = ""

        If chkFicheiroPorTaxas.Checked = True Then

            Caminho = Caminho & "/Taxas"
            VerificaExisteDirectoriaECria(Caminho)

            For Cont As Integer = 0 To Ltaxas.Count - 1
                Dim LtaxasTemp As List(Of Double) = New List(Of Double)()
                LtaxasTemp.Add(Ltaxas(Cont))

                ' Separators are stripped from the rate text, so 34.75 gives a file name like "SS
                ' 03 2015 3475.txt".
                NomeFicheiro = "SS " & MesCompleto & " " & AnoVencimento & " " & Replace(Replace(CStr(Ltaxas(Cont)), ",", ""), ".", "") & ".txt"

                CriaFicheiroSS(Caminho, NomeFicheiro, MesCompleto, CodigoSS, NomeSS, NumeroSS, txtNIF.Text, FF, LtaxasTemp, True)
            Next

            Dim ZipFullFileName As String = My.Computer.FileSystem.SpecialDirectories.Temp & "/FicheiroSS.zip"
            Dim fz As New ICSharpCode.SharpZipLib.Zip.FastZip()
            ' The whole Taxas folder is zipped with recursion on, into a fixed name in the temp
            ' directory.
            fz.CreateZip(ZipFullFileName, Caminho, True, "")

            SendFile(ZipFullFileName, "FicheiroSS.zip", InovarMais.Core.Shared.DownloadContentType.Application_zip)

        Else

            NomeFicheiro = "SS " & MesCompleto & " " & AnoVencimento & ".txt"
            CriaFicheiroSS(Caminho, NomeFicheiro, MesCompleto, CodigoSS, NomeSS, NumeroSS, txtNIF.Text, FF, Ltaxas, False)

        End If

    End Sub

    ''' <summary>
    ''' Newer format. The export service returns a dictionary of file key to contents, and each
    ''' entry becomes its own file.
    ''' </summary>
    Private Sub TrataFicheiroSS_ApartirJulho2016(ByVal CaminhoRaiz As String, ByVal Ltaxas As List(Of Double), ByVal MesCompleto As String, ByVal CodigoSS As String, ByVal NomeSS As String, ByVal NumeroSS As String, ByVal FF As Integer)

        Dim NomeFicheiro As String = ""
        Dim FicheirosSS As New Dictionary(Of String, System.Text.StringBuilder)()

        ' Clears the month folder's files and subfolders first, so the zip holds only this run's
        ' output.
        DeleteFilesFromDirectory(CaminhoRaiz)

        Dim pasta As String = CaminhoRaiz
        Dim MesAno As String = AnoVencimento & MesCompleto

        If chkFicheiroPorTaxas.Checked = True Then

            ' Only per-rate mode writes into a Taxas subfolder; otherwise files go straight into
            ' the month folder, which the caller already created.
            pasta &= "/Taxas"

            VerificaExisteDirectoriaECria(pasta)

            For Contador As Integer = 0 To Ltaxas.Count - 1
                Dim LtaxasTemp As List(Of Double) = New List(Of Double)()
                LtaxasTemp.Add(Ltaxas(Contador))

                Dim novosFicheiros As Dictionary(Of String, System.Text.StringBuilder) = ServicoExp.CriaFicheiroExportacaoSS_APartirJulho2016(MesAno, CodigoSS, NumeroSS, NomeSS, txtNIF.Text, FF, LtaxasTemp, FicheiroSS.FicheiroSS_Valores)
                For Each Key As String In novosFicheiros.Keys
                    ' Dictionary.Add throws if two rates return the same key, which stops the
                    ' whole generation.
                    FicheirosSS.Add(Key, novosFicheiros(Key))
                Next

            Next
        Else
            FicheirosSS = ServicoExp.CriaFicheiroExportacaoSS_APartirJulho2016(MesAno, CodigoSS, NumeroSS, NomeSS, txtNIF.Text, FF, Ltaxas, FicheiroSS.FicheiroSS_Valores)

        End If

        For Each Key As String In FicheirosSS.Keys
            ' "##" in a key becomes a space in the file name.
            NomeFicheiro = "SS " & Replace(Key, "##", " ") & ".txt"
            ' Windows-1252, the system ANSI code page on the code's server: not UTF-8, no byte order mark.
            System.IO.File.WriteAllText(pasta & "/" & NomeFicheiro, FicheirosSS(Key).ToString(), System.Text.Encoding.GetEncoding(1252))
        Next

        Dim ZipFullFileName As String = My.Computer.FileSystem.SpecialDirectories.Temp & "/FicheiroSS.zip"
        Dim fz As New ICSharpCode.SharpZipLib.Zip.FastZip()
        fz.CreateZip(ZipFullFileName, pasta, True, "")

        SendFile(ZipFullFileName, "FicheiroSS.zip", InovarMais.Core.Shared.DownloadContentType.Application_zip)

        ' Delete files on ZIP
        Try
            ' Cleanup failures are swallowed, so a file that cannot be deleted never turns a
            ' completed download into an error.
            DeleteFilesFromDirectory(pasta)
            System.IO.File.Delete(ZipFullFileName)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Empties the folder but keeps the folder itself; a missing path does nothing.
    ''' </summary>
    Private Sub DeleteFilesFromDirectory(ByVal path As String)
        ' Process the list of files found in the directory.
        If System.IO.Directory.Exists(path) Then
            ' Delete Files
            Dim fileEntries As String() = System.IO.Directory.GetFiles(path)
            For Each fileName As String In fileEntries
                Kill(fileName)
            Next

            ' Delete Folders
            Dim folderEntries As String() = System.IO.Directory.GetDirectories(path)
            For Each folderName As String In folderEntries
                System.IO.Directory.Delete(folderName, True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds and writes one older-format file for the given rates, replacing any file with the
    ''' same name.
    ''' </summary>
    Private Sub CriaFicheiroSS(ByVal Caminho As String, ByVal NomeFicheiro As String, ByVal MesCompleto As String,
                               ByVal CodigoSS As String, ByVal DescricaoSS As String, ByVal NumeroSS As String,
                               ByVal NIFEscola As String, ByVal FonteFinanc As Integer, ByVal ListaTaxas As List(Of Double),
                               ByVal FicheiroPorTaxas As Boolean)

        ' Year followed by the two-digit month, e.g. 2015 and "03" give "201503".
        Dim MesAno As String = AnoVencimento & MesCompleto

        If Dir(Caminho & "/" & NomeFicheiro) <> "" Then
            Kill(Caminho & "/" & NomeFicheiro)
        End If

        ' Unlike the newer format, this one also receives FicheiroSS's own year and month besides
        ' MesAno.
        Dim FicheirosSS As System.Text.StringBuilder = ServicoExp.CriaFicheiroExportacaoSS(FicheiroSS.Ano_Ficheiro, FicheiroSS.Mes_Ficheiro, MesAno, CodigoSS, NumeroSS, DescricaoSS, NIFEscola, FonteFinanc, ListaTaxas, FicheiroSS.FicheiroSS_Valores)

        ' Same 1252 code page as the newer-format files.
        System.IO.File.WriteAllText(Caminho & "/" & NomeFicheiro, FicheirosSS.ToString(), System.Text.Encoding.GetEncoding(1252))

        ' In per-rate mode the caller zips and sends all files at once, so only single-file mode
        ' downloads here.
        If Not FicheiroPorTaxas Then
            SendFile(Caminho & "/" & NomeFicheiro, NomeFicheiro, InovarMais.Core.Shared.DownloadContentType.Application_txt)
        End If

    End Sub

End Class
