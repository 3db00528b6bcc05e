' Provides a dialog for editing one observed-class evaluation record
' (DTOPessoalAvalDesempAulasObs). The caller must call PopulateForm first: it stores the record
' and its context, loads the escalão list from TabelasGeraisService, fills both combos, copies the
' record into the controls and disables the form when CheckBloqueioIGEFE reports a lock. The save
' button validates the inputs, writes the control values back into the same record, closes the
' form and raises AulaAdicionada. The attachment lives on the record's _AnexoAulas, which the file
' picker, delete button and view button each read or modify.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common.Interfaces
Imports InovarDal
Imports InovarDal.DALGlobal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports System.IO
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions

Public Class JAulasObservadas
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised after a successful save, carrying the updated record and the EditadoAntesGravado flag
    ''' received in PopulateForm.
    ''' </summary>
    Public Event AulaAdicionada(ByVal Aval As DTOPessoalAvalDesempAulasObs, ByVal Editado As Boolean)

    Dim _Aval As DTOPessoalAvalDesempAulasObs = Nothing
    Dim _EditadoAntesGravado As Boolean = False
    Private _FKPessoal As Integer = 0
    Private _EscalaoIGEFEAtual As Integer = 0
    ''' <summary>
    ''' Each tuple holds Item1 as the combo value, Item2 as descriptive text and Item3 as a numeric
    ''' escalão, which is compared with _EscalaoIGEFEAtual.
    ''' </summary>
    Private _LEscaloes As List(Of Tuple(Of String, String, String)) = New List(Of Tuple(Of String, String, String))
    Private _Docente As Boolean = False
    Public _EditadoAntesGuardado As Boolean = False

    Private sImagens As InovarServices.Pessoal.ImagensService = New InovarServices.Pessoal.ImagensService
    Private sTab As InovarServices.Pessoal.TabelasGeraisService = New InovarServices.Pessoal.TabelasGeraisService

    ''' <summary>
    ''' A row is kept if there is no record, the record is already saved (PK not 0), no current
    ''' escalão is known, or the row's escalão is above the current one. For example, with a current
    ''' escalão of 3 and a new record, rows with escalão 1 to 3 are dropped and 4 is kept. Teachers
    ''' see "Item2 (Item3)"; everyone else sees Item3 alone.
    ''' </summary>
    Private Sub CarregaComboIndice()

        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        For Each row1 As Tuple(Of String, String, String) In _LEscaloes
            If _Aval Is Nothing OrElse _Aval._PKPessoalAulaOBS <> 0 OrElse _EscalaoIGEFEAtual <= 0 OrElse CInt(row1.Item3) > _EscalaoIGEFEAtual Then
                If _Docente Then
                    dt.Rows.Add(row1.Item1, row1.Item2 + " (" + row1.Item3 + ")")
                Else
                    dt.Rows.Add(row1.Item1, row1.Item3)
                End If
            End If
        Next
        dt.AcceptChanges()

        cmbIndice.DataSource = dt.DefaultView
        cmbIndice.DisplayMember = "Descricao"
        cmbIndice.ValueMember = "ID"

        ' Leaves the combo with no selection, so a user who never chooses a value fails the
        ' "Índice inválido" check on save.
        cmbIndice.SelectedItem = Nothing

    End Sub

    Private Sub CarregaComboMobiliza()

        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        ' The "0" placeholder row is the default choice, and 0 is what gets saved when no
        ' mobilization escalão applies.
        dt.Rows.Add({"0", "--"})

        For Each row1 As Tuple(Of String, String, String) In _LEscaloes
            If _Aval Is Nothing OrElse _Aval._PKPessoalAulaOBS <> 0 OrElse _EscalaoIGEFEAtual <= 0 OrElse CInt(row1.Item3) > _EscalaoIGEFEAtual Then
                If _Docente Then
                    dt.Rows.Add(row1.Item1, row1.Item2 + " (" + row1.Item3 + ")")
                Else
                    dt.Rows.Add(row1.Item1, row1.Item3)
                End If
            End If
        Next
        dt.AcceptChanges()

        cmbMobiliza.DataSource = dt.DefaultView
        cmbMobiliza.DisplayMember = "Descricao"
        cmbMobiliza.ValueMember = "ID"

        cmbMobiliza.SelectedItem = Nothing

    End Sub

    Public Sub PopulateForm(Aval As DTOPessoalAvalDesempAulasObs, EditadoAntesGravado As Boolean, FKPessoal As Integer, EscalaoIGEFEAtual As Integer, Docente As Boolean)


        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        _Aval = Aval
        _EditadoAntesGravado = EditadoAntesGravado
        _FKPessoal = FKPessoal
        _EscalaoIGEFEAtual = EscalaoIGEFEAtual
        _Docente = Docente

        ' The list must be loaded before the combos are built, because both loaders read
        ' _LEscaloes.
        _LEscaloes = sTab.GetIndicesEscalao_AvalDesemp(0)

        CarregaComboIndice()
        CarregaComboMobiliza()

        If _Aval IsNot Nothing Then
            chkDispensado.Checked = _Aval._DispensadoObservacao
            txtObservacoes.Text = _Aval._OutrasObservacoes
            ' The combo's ValueMember column holds strings, so the stored integer is converted
            ' before it is matched.
            cmbIndice.SelectedValue = CStr(_Aval._EscalaoObservacao)
            dtpData.Value = _Aval._DataObservacao
            cmbMobiliza.SelectedValue = CStr(_Aval._MobilizaEscalaoObservacao)
            txtDataDispensado.Text = _Aval._DataDispensado

            ' A negative attachment PK means the file has not been fetched yet, and it is only
            ' fetched for a record that already exists in the database; the service fills the
            ' _AnexoAulas object passed to it.
            If (_Aval._AnexoAulas._PKAnexo < 0) AndAlso _Aval._PKPessoalAulaOBS > 0 Then
                sImagens.GetAnexoPessoalAvaliacaoDesempAulasOBS(_Aval._PKPessoalAulaOBS, _Aval._AnexoAulas)
            End If
            txtAnexo.Text = _Aval._AnexoAulas._NomeFicheiro

            ' Verifica se os campos devem ser bloqueados se já passou a 1ª reunião
            If CheckBloqueioIGEFE(_Aval._EscalaoObservacao, _Aval._MobilizaEscalaoObservacao) Then
                ' Disabling the whole form also disables the save button, so a locked record
                ' cannot be changed.
                Enabled = False
            End If

        End If

        ' Non-teachers pick an escalão rather than an index, matching the Item3-only text shown in
        ' the combos.
        If Not _Docente Then
            lblIndice.Text = "Escalão"
        End If

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        ' Most failures append a line to the one message box, so every problem is reported
        ' together in a single dialog.
        Dim inv As Boolean = False

        Dim m As New MyOKMessageBox
        m.TituloMensagem = "Validação de Campos"

        If cmbIndice.SelectedItem Is Nothing Then
            If _Docente Then
                m.ConteudoMensagem &= "Índice inválido." & vbNewLine
            Else
                m.ConteudoMensagem &= "Escalão inválido." & vbNewLine
            End If
            inv = True
        End If

        Dim strData As String = ""

        If txtDataDispensado.Visible Then
            ' The empty masked box shows separators and spaces instead of "", so those patterns
            ' are also treated as blank.
            If Trim(txtDataDispensado.Text) = "" Or txtDataDispensado.Text = "  -  -    " Or txtDataDispensado.Text = "  -  -" Then
                m.ConteudoMensagem &= "Não indicou a Data da Circular n.º B25012794H." & vbNewLine
                inv = True
            ElseIf Not txtDataDispensado.Text.IsDate() Then
                m.ConteudoMensagem &= "Não indicou a Data da Circular n.º B25012794H." & vbNewLine
                inv = True
            Else

                ' If this check fails, the handler returns at once without showing the accumulated
                ' message box.
                If Not Utils.ValidaDatasCaixas("Data Circular B25012794H", txtDataDispensado, True) Then
                    txtDataDispensado.Focus()
                    Exit Sub
                End If
                strData = txtDataDispensado.Text

            End If
        End If

        ' strData stays empty whenever the date box was hidden or its date was invalid, so a
        ' checked exemption without a valid date is rejected.
        If chkDispensado.Checked AndAlso strData = "" Then
            m.ConteudoMensagem &= "Não indicou a Data da Circular n.º B25012794H." & vbNewLine
            inv = True
        End If

        ' Only the date part is compared: today's date passes and any later day fails.
        If dtpData.Value.Date > Date.Now.Date Then
            m.ConteudoMensagem &= "A data da aula observada tem de ser inferior ao dia de hoje." & vbNewLine
            inv = True
        End If

        If inv Then
            m.ShowDialog()
            Exit Sub
        End If

        Dim EscalaoObsMobIndex As Integer = 0

        If cmbMobiliza.SelectedItem IsNot Nothing Then
            ' The selected value is the string ID column and is converted to Integer here;
            ' choosing "--" gives 0.
            EscalaoObsMobIndex = cmbMobiliza.SelectedValue
        End If

        ' Verifica se os campos devem ser bloqueados se já passou a 1ª reunião
        If CheckBloqueioIGEFE(cmbIndice.SelectedValue, EscalaoObsMobIndex) Then
            MyMsg.W("Escalão inválido (escalão validado no IGEFE: " & _EscalaoIGEFEAtual & ")")
            Exit Sub
        End If

        ' All checks have passed at this point; the record given to PopulateForm is updated in
        ' place.
        _Aval._EscalaoObservacao = cmbIndice.SelectedValue
        _Aval._DataObservacao = dtpData.Value.Date
        _Aval._DispensadoObservacao = chkDispensado.Checked
        _Aval._DataDispensado = strData

        _Aval._MobilizaEscalaoObservacao = EscalaoObsMobIndex
        _Aval._OutrasObservacoes = txtObservacoes.Text


        Me.Close()
        Me.Dispose()

        ' The event fires after Close and Dispose, and its handlers receive the updated record.
        RaiseEvent AulaAdicionada(_Aval, _EditadoAntesGravado)

    End Sub

    Private Sub txtAnexo_DoubleClick(sender As Object, e As EventArgs) Handles txtAnexo.DoubleClick

        ' The chosen file is handled in OpenFileDialog1_FileOk.
        OpenFileDialog1.ShowDialog()

    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try
            Dim ofd As Gizmox.WebGUI.Forms.OpenFileDialog = CType(sender, Gizmox.WebGUI.Forms.OpenFileDialog)
            Dim strFile As String = ofd.FileName
            ' The display name comes from the posted file's client-side name, while strFile is the
            ' path read from disk by SaveFileToDTO.
            Dim strFileName As String = System.IO.Path.GetFileName(CType(ofd.Files.Item(0), HttpPostedFileHandle).PostedFileName)

            'se for maior que 2M
            If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, ofd.Files.Item(0).ContentLength) Then
                Utils.MostraMessageBox("Anexos", "Não pode anexar documentos com tamanho superior a 2MB")
                Exit Sub
            End If
            If strFile = "" OrElse strFileName = "" Then
                Warning("Tem que selecionar pelo menos um ficheiro.")
                Exit Sub
            End If
            If New FileInfo(strFile).Length = 0 Then
                Warning("Não é possivel adicionar ficheiros vazios.")
            Else
                ' Loads the file's bytes into the record; the text box only shows the name.
                SaveFileToDTO(0, strFile, strFileName, strFileName)
                txtAnexo.Text = strFileName
            End If
        Catch ex As Exception
            Warning("Erro ao anexar o documento.")
        End Try

    End Sub

    Private Sub Warning(ByVal msg As String, Optional ByVal title As String = "Anexo Avaliação Desempenho")
        Utils.MostraMessageBox(title, msg)
    End Sub

    ''' <summary>
    ''' Runs only when the user confirms with Yes in btApagarAnexo_Click. After the service deletes
    ''' the attachment, the PK is reset to -1, the same "no attachment" state that PopulateForm
    ''' checks.
    ''' </summary>
    Private Sub ApagaDocumento()

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        sImagens.DeleteAnexoPessoalAvaliacaoDesempAulasOBS(_Aval._AnexoAulas._PKAnexo, _FKPessoal, UserHelper.LogUtilizadorIP)

        _Aval._AnexoAulas._PKAnexo = -1
        _Aval._AnexoAulas._NomeFicheiro = ""
        _Aval._AnexoAulas._Anexo = Nothing
        txtAnexo.Text = ""

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the whole file into memory and stores the bytes and name on _AnexoAulas. Any exception
    ''' shows a warning, and the Finally block restores the cursor on both success and failure.
    ''' </summary>
    Private Sub SaveFileToDTO(ByVal IDDocumento As Integer, ByVal strFilePath As String, ByVal NomeF As String, ByVal Descricao As String)

        Dim oFileStream As FileStream = Nothing
        Dim fileI As FileInfo = Nothing
        Dim b() As Byte = Nothing

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Try

            oFileStream = New FileStream(strFilePath, FileMode.Open, FileAccess.Read)

            fileI = New FileInfo(strFilePath)
            ReDim b(CInt(fileI.Length))
            Dim BReader As BinaryReader = New BinaryReader(oFileStream)

            b = BReader.ReadBytes(fileI.Length)
            oFileStream.Close()

            ' A PK of -1 ("none") becomes 0, which marks a newly attached file; an existing
            ' positive PK is kept.
            If _Aval._AnexoAulas._PKAnexo < 0 Then
                _Aval._AnexoAulas._PKAnexo = 0
            End If

            _Aval._AnexoAulas._Anexo = b
            _Aval._AnexoAulas._NomeFicheiro = NomeF

        Catch ex As Exception
            Warning("Erro ao guardar o documento.")
        Finally
            oFileStream = Nothing
            fileI = Nothing
            b = Nothing
            Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Nothing happens when no attachment name is displayed.
    ''' </summary>
    Private Sub btApagarAnexo_Click(sender As Object, e As EventArgs) Handles btApagarAnexo.Click

        If Trim(txtAnexo.Text) <> "" Then
            Dim m As New MyYesOrNoMessageBox
            m.TituloMensagem = "Anexo"
            m.ConteudoMensagem = "Apagar o Anexo?"
            AddHandler m.BotaoSimClicked, AddressOf ApagaDocumento
            m.ShowDialog()
        End If

    End Sub

    Private Sub btVerAnexo_Click(sender As Object, e As EventArgs) Handles btVerAnexo.Click

        ' The bytes must be in memory; the file name for the download is taken from the text box.
        If _Aval._AnexoAulas IsNot Nothing AndAlso _Aval._AnexoAulas._Anexo IsNot Nothing Then

            Me.SendFile(_Aval._AnexoAulas._Anexo, txtAnexo.Text, DownloadContentType.Download)

        Else
            MyMsg.W("Não existe anexo")
        End If

    End Sub

    ''' <summary>
    ''' Save only validates the exemption date while the box is visible, so ticking this box makes
    ''' that date required.
    ''' </summary>
    Private Sub chkDispensado_CheckedChanged(sender As Object, e As EventArgs) Handles chkDispensado.CheckedChanged

        lbDataDispensado.Visible = chkDispensado.Checked
        txtDataDispensado.Visible = chkDispensado.Checked

    End Sub

    ''' <summary>
    ''' Converts both combo IDs to escalão numbers with MapIndicesEscalao_AvalDesemp. The lock
    ''' applies only to saved records (PK not 0) with a known current escalão, and it triggers when
    ''' either mapped value is positive but below that escalão. For example, with a current escalão
    ''' of 4, an observation mapping to 3 returns True, while one mapping to 0 is ignored.
    ''' </summary>
    Private Function CheckBloqueioIGEFE(ByVal IndiceEscObs As Integer, ByVal IndiceEscObsMob As Integer) As Boolean

        Dim _iEscalaoIGEFEObs As Integer = sTab.MapIndicesEscalao_AvalDesemp(CStr(IndiceEscObs), 0)
        Dim _iEscalaoIGEFEMob As Integer = sTab.MapIndicesEscalao_AvalDesemp(CStr(IndiceEscObsMob), 0)

        ' Verifica se os campos devem ser validados se já passou a 1ª reunião
        If _Aval._PKPessoalAulaOBS <> 0 AndAlso _EscalaoIGEFEAtual > 0 Then

            ' Aulas Observadas (Aulas)
            If _iEscalaoIGEFEObs > 0 AndAlso _iEscalaoIGEFEObs < _EscalaoIGEFEAtual Then Return True
            If _iEscalaoIGEFEMob > 0 AndAlso _iEscalaoIGEFEMob < _EscalaoIGEFEAtual Then Return True

        End If

        Return False

    End Function

End Class
