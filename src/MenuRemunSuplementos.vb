' Shows a school's remunerations, supplements and performance ratings for one year and month on
' three tabs, lets the user edit and save supplements and ratings, and exports each tab as a
' semicolon-separated CSV download. PopulateForm sets the period, loads the SIOE code and
' remunerations, and then lets the tab handler load the selected tab. Supplements and ratings are
' fetched from the remuneration list, so remunerations must be loaded first. Every save and export
' first calls SaveRegistoExp for an export record key, and a zero key stops the action. Grid rows
' carry their DTO in Tag, and saves write cell values back into those DTOs.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal

Public Class MenuRemunSuplementos
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

#Region "Variáveis"
    ''' <summary>
    ''' Service behind every read and write; each call is scoped by UserHelper.IDDaEscola and the
    ''' current year and month.
    ''' </summary>
    Private sDGAEP As New DGAEPService
    ''' <summary>
    ''' Remuneration rows from the last load; passed into the supplement and rating queries and
    ''' exported exactly as fetched.
    ''' </summary>
    Private _LDTORemun As New List(Of DALDTOsPESSOAL.DTOFinancasRemuneracao)
    ''' <summary>
    ''' Rebuilt by FillSuplementos; the export button reads this list, not the grid cells, so export
    ''' reflects the last load or save.
    ''' </summary>
    Private _LDTOSupl As New List(Of DALDTOsPESSOAL.DTOFinancasSuplemento)
    Private _LDTODesemp As New List(Of DALDTOsPESSOAL.DTOFinancasDesempenho)
    ''' <summary>
    ''' Set by PopulateForm and cleared once the tab's grid has been filled.
    ''' </summary>
    Private needRefreshSupl As Boolean = True
    Private needRefreshDesemp As Boolean = True
    ''' <summary>
    ''' While true, the tab handler does nothing, so no tab loads before _LDTORemun holds the new
    ''' period's rows.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Nothing for an Integer is 0, so year and month stay 0 until PopulateForm runs.
    ''' </summary>
    Private _Ano As Integer = Nothing
    Private _Mes As Integer = Nothing
    Private dirtyWarningSuplementos As New WarningOnDirty 'Lista com o aviso de alterações
    Private dirtyWarningDesempenho As New WarningOnDirty 'Lista com o aviso de alterações
#End Region

#Region "IConfigureAccess"
    ''' <summary>
    ''' Fixed strings that identify this control to the access configuration.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Gestão"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "RemunSuplementos"
        End Get
    End Property
#End Region

#Region "Procedimentos Internos"
    ''' <summary>
    ''' Returns 0 and focuses the field when the SIOE code is blank after trimming; otherwise
    ''' returns the service's key. Callers treat 0 as failure, so a 0 from the service also aborts.
    ''' </summary>
    Private Function SaveRegistoExp() As Integer
        If Trim(txtCodigoSIOE.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Não Indicou o Código SIOE")
            txtCodigoSIOE.Focus()
            Return 0
        End If
        Return sDGAEP.SaveExpMinFinancas(UserHelper.IDDaEscola, _Ano, _Mes, Trim(txtCodigoSIOE.Text), UserHelper.LogUtilizadorIP)
    End Function

    ''' <summary>
    ''' Only the month comes in as a parameter; the year comes from _Ano. PopulateForm passes the
    ''' same value it stores in _Mes.
    ''' </summary>
    Private Sub FillRemuneracoes(ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        DGRemuneracoes.Clear()
        _LDTORemun = sDGAEP.GetFinancasRemuneracao(UserHelper.IDDaEscola, _Ano, Mes)
        For Each Row As DALDTOsPESSOAL.DTOFinancasRemuneracao In _LDTORemun
            ' Rows.Add is positional, so the value order must match the grid's column order.
            DGRemuneracoes.Rows.Add(Row._NumProcesso, Row._Nome, Row._Remuneracao, Row._Carreira, Row._Categoria, Row._Posicao, Row._Nivel, Row._Observacoes)
            ' Keeps the DTO on the row so the DTO's fields stay available for export.
            DGRemuneracoes.LastRow.Tag = Row
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillSuplementos()
        Me.Cursor = Cursors.WaitCursor
        DGSuplementos.Clear()
        ' Depends on _LDTORemun having been loaded for the same year and month.
        _LDTOSupl = sDGAEP.GetFinancasSuplementos(UserHelper.IDDaEscola, _Ano, _Mes, _LDTORemun)
        For Each Row As DALDTOsPESSOAL.DTOFinancasSuplemento In _LDTOSupl
            DGSuplementos.Rows.Add(Row._NumProcesso, Row._Nome, Row._DesignacaoSuplemento, Row._Frequencia, Row._Montante, Row._TipoMovimento)
            DGSuplementos.LastRow.Tag = Row
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillDesempenho()
        Me.Cursor = Cursors.WaitCursor
        DGDesempenho.Clear()
        _LDTODesemp = sDGAEP.GetFinancasDesempenho(UserHelper.IDDaEscola, _Ano, _Mes, _LDTORemun)
        For Each Row As DALDTOsPESSOAL.DTOFinancasDesempenho In _LDTODesemp
            DGDesempenho.Rows.Add(Row._NumProcesso, Row._Nome, Row._Avaliacao2011, Row._Avaliacao2012, Row._Avaliacao2013)
            ' The save handler reads this DTO back from Tag and overwrites its three rating
            ' fields.
            DGDesempenho.LastRow.Tag = Row
        Next
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Procedimentos Públicos"
    ''' <summary>
    ''' Order matters: warnings on, period stored, lazy-load flags reset, remunerations loaded while
    ''' Inicio blocks the tab handler, then the handler runs once for the current tab and warnings
    ''' go off. For example, if the supplements tab is open when the month changes, the call at the
    ''' end refills it from the new remunerations.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        dirtyWarningDesempenho.SetWarningsToEnableTo(True)
        dirtyWarningSuplementos.SetWarningsToEnableTo(True)
        dirtyWarningDesempenho.SetOriginalWarningControlTemplate()
        dirtyWarningSuplementos.SetOriginalWarningControlTemplate()
        _Ano = Ano
        _Mes = Mes
        needRefreshSupl = True
        needRefreshDesemp = True
        Inicio = True
        txtCodigoSIOE.Text = sDGAEP.GetExpFinancasCodigoSIOE(UserHelper.IDDaEscola, _Ano, _Mes)
        FillRemuneracoes(Mes)
        Inicio = False
        ' Called directly because the selected tab does not change, so no event would fire. The
        ' remunerations tab has no case and was already filled above.
        TabMinisterioFinancas_SelectedIndexChanged(TabMinisterioFinancas, EventArgs.Empty)
        dirtyWarningDesempenho.SetWarningsToEnableTo(False)
        dirtyWarningSuplementos.SetWarningsToEnableTo(False)
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Eventos [TabMinisterioFinancas]"
    Private Sub TabMinisterioFinancas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabMinisterioFinancas.SelectedIndexChanged
        If Not Inicio Then
            Select Case TabMinisterioFinancas.SelectedItem.Name
                Case TabPageSuplementos.Name
                    ' Each tab loads once per PopulateForm. After that, only its own save button
                    ' reloads it.
                    If needRefreshSupl Then
                        FillSuplementos()
                        needRefreshSupl = False
                    End If

                Case TabPageDesempenho.Name
                    If needRefreshDesemp Then
                        FillDesempenho()
                        needRefreshDesemp = False
                    End If
            End Select
        End If
    End Sub
#End Region

#Region "Separador Desempenho"
    Private Sub btGravarDesempenho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGravarDesempenho.Click
        ' An empty grid saves nothing and creates no export record.
        If DGDesempenho.Rows.Count = 0 Then Exit Sub
        Dim FKExpFin As Integer = SaveRegistoExp()
        If FKExpFin = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim LDTONovo As New List(Of DALDTOsPESSOAL.DTOFinancasDesempenho)
        For Each Row As DataGridViewRow In DGDesempenho.Rows
            Dim ItemDTO As DALDTOsPESSOAL.DTOFinancasDesempenho = Row.Tag
            ' Cell values replace the DTO's ratings before the list goes to the service.
            ItemDTO._Avaliacao2011 = CStr(Row.Cells(dgtDesempenho2011.Name).Value)
            ItemDTO._Avaliacao2012 = CStr(Row.Cells(dgtDesempenho2012.Name).Value)
            ItemDTO._Avaliacao2013 = CStr(Row.Cells(dgtDesempenho2013.Name).Value)
            LDTONovo.Add(ItemDTO)
        Next
        sDGAEP.SaveExpMinDesempenho(FKExpFin, LDTONovo, UserHelper.LogUtilizadorIP)
        ' Reloads from the service so the primary keys reflect the saved rows, which the export
        ' check needs.
        FillDesempenho()
        ' White clears the red unsaved mark set in CellEndEdit.
        btGravarDesempenho.BackColor = Drawing.Color.White
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGDesempenho_CellBeginEdit(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellCancelEventArgs) Handles DGDesempenho.CellBeginEdit

    End Sub

    Private Sub DGDesempenho_CellEndEdit(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGDesempenho.CellEndEdit
        ' Red marks the save button as having unsaved edits.
        btGravarDesempenho.BackColor = Drawing.Color.Red
    End Sub

    Private Sub btExpDesempenho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExpDesempenho.Click
        If _LDTODesemp.Count = 0 Then Exit Sub
        ' The count is used as a Boolean: any row with primary key 0 has never been saved and
        ' blocks the export. For example, 5 rows with one key at 0 give a count of 1, which is
        ' True.
        If _LDTODesemp.Where(Function(x) x._PKFinancasDesempenho = 0).Count Then
            Utils.MostraMessageBox("Validação", "A listagem ainda não foi gravada")
            Exit Sub
        End If
        ' Export also passes through SaveRegistoExp, storing the SIOE code and obtaining the key
        ' for the log entry.
        Dim FKExpFin As Integer = SaveRegistoExp()
        If FKExpFin = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Fixed file name in the temporary folder; a later export overwrites it.
        Dim NomeFicheiro As String = Utils.GetPhysicalWebPathPastaTemporaria(Me, 0) & "\Desempenho.csv"
        Dim Linhas As New List(Of String)
        Dim CodSIOE As String = Trim(txtCodigoSIOE.Text)
        For Each Row As DALDTOsPESSOAL.DTOFinancasDesempenho In _LDTODesemp
            ' A row is written only if at least one of the three ratings is neither "" nor "0".
            ' For example, "", "0", "3" is written, and "0", "", "0" is skipped.
            If Not ({"", "0"}.Contains(Row._Avaliacao2011) And {"", "0"}.Contains(Row._Avaliacao2012) And {"", "0"}.Contains(Row._Avaliacao2013)) Then
                Linhas.Add(Row._Nif & ";" & CodSIOE & ";" & Row._NumProcesso & ";" & Row._Avaliacao2011 & ";" & Row._Avaliacao2012 & ";" & Row._Avaliacao2013)
            End If
        Next
        ' Encoding.Default is the system's default encoding, not UTF-8.
        IO.File.WriteAllLines(NomeFicheiro, Linhas.ToArray, System.Text.Encoding.Default)
        Me.Cursor = Cursors.Default
        Dim LogFicheiro() As Byte = IO.File.ReadAllBytes(NomeFicheiro)
        ' The file's bytes are logged under the export record. Ratings go in the fourth argument,
        ' remunerations in the second and supplements in the third.
        sDGAEP.SaveExpMinLOG(FKExpFin, Nothing, Nothing, LogFicheiro, UserHelper.LogUtilizadorIP)
        SendFile(NomeFicheiro, "Desempenho.csv", InovarMais.Core.Shared.DownloadContentType.Default)
        Try
            ' Errors from deleting the temporary file are ignored once it has been sent.
            IO.File.Delete(NomeFicheiro)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Separador Remunerações"
    Private Sub btExpRemuneracoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExpRemuneracoes.Click
        ' No saved-check here, because this tab's rows are not edited in this control.
        If _LDTORemun.Count = 0 Then Exit Sub
        Dim FKExpFin As Integer = SaveRegistoExp()
        If FKExpFin = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim NomeFicheiro As String = Utils.GetPhysicalWebPathPastaTemporaria(Me, 0) & "\Remuneracoes.csv"
        Dim Linhas As New List(Of String)
        Dim CodSIOE As String = Trim(txtCodigoSIOE.Text)
        For Each Row As DALDTOsPESSOAL.DTOFinancasRemuneracao In _LDTORemun
            ' Nine fields per line: _Nif, SIOE code, process number, two-decimal remuneration,
            ' career, category, position, level and notes.
            Linhas.Add(Row._Nif & ";" & CodSIOE & ";" & Row._NumProcesso & ";" & Utils.FormatarTexto2CasaDecimais(Row._Remuneracao) &
                            ";" & Row._Carreira & ";" & Row._Categoria & ";" & Row._Posicao & ";" & Row._Nivel & ";" & Row._Observacoes)
        Next
        IO.File.WriteAllLines(NomeFicheiro, Linhas.ToArray, System.Text.Encoding.Default)
        Me.Cursor = Cursors.Default
        Dim LogFicheiro() As Byte = IO.File.ReadAllBytes(NomeFicheiro)
        sDGAEP.SaveExpMinLOG(FKExpFin, LogFicheiro, Nothing, Nothing, UserHelper.LogUtilizadorIP)
        SendFile(NomeFicheiro, "Remuneracoes.csv", InovarMais.Core.Shared.DownloadContentType.Default)
        Try
            IO.File.Delete(NomeFicheiro)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Separador Suplementos"
    Private Sub DGSuplementos_CellBeginEdit(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellCancelEventArgs) Handles DGSuplementos.CellBeginEdit

    End Sub

    Private Sub DGSuplementos_CellEndEdit(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGSuplementos.CellEndEdit
        ' Red marks the save button as having unsaved edits.
        btGravaSuplementos.BackColor = Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Rows are checked in grid order. The first invalid row stops the whole save with a message
    ''' naming its process number, and nothing is sent to the service.
    ''' </summary>
    Private Sub btGravaSuplementos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGravaSuplementos.Click
        If DGSuplementos.Rows.Count = 0 Then Exit Sub
        Dim FKExpFin As Integer = SaveRegistoExp()
        If FKExpFin = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim LDTONovo As New List(Of DALDTOsPESSOAL.DTOFinancasSuplemento)
        For Each Row As DataGridViewRow In DGSuplementos.Rows
            Dim ItemDTO As DALDTOsPESSOAL.DTOFinancasSuplemento = Row.Tag
            Dim TipoMovimento As String = Trim(CStr(Row.Cells(dgtTipo.Name).Value))
            ' Only "Fixo" or "Percentual" is accepted after trimming, and the comparison is
            ' case-sensitive.
            If Not {"Fixo", "Percentual"}.Contains(TipoMovimento) Then
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Validação", "Tipo de Montante inválido (Processo Nº " & ItemDTO._NumProcesso & ")")
                Exit Sub
            End If
            ' Non-numeric text stops the save with a message, and a Nothing cell converts to 0. CInt
            ' rounds half to even, so 2.5 becomes 2.
            If Row.Cells(dgtFrequencia.Name).Value IsNot Nothing AndAlso Not IsNumeric(Row.Cells(dgtFrequencia.Name).Value) Then
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Validação", "Frequência inválida (Processo Nº " & ItemDTO._NumProcesso & ")")
                Exit Sub
            End If
            ItemDTO._Frequencia = CInt(Row.Cells(dgtFrequencia.Name).Value)
            ItemDTO._DesignacaoSuplemento = CStr(Row.Cells(dgtSuplemento.Name).Value)
            ' A blank designation rejects the row even when the amount and frequency are valid.
            If Trim(ItemDTO._DesignacaoSuplemento) = "" Then
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Validação", "Designação do Suplemento inválido (Processo Nº " & ItemDTO._NumProcesso & ")")
                Exit Sub
            End If
            If Row.Cells(dgtMontante.Name).Value IsNot Nothing AndAlso Not IsNumeric(Row.Cells(dgtMontante.Name).Value) Then
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Validação", "Montante inválido (Processo Nº " & ItemDTO._NumProcesso & ")")
                Exit Sub
            End If
            ' A Nothing cell converts to 0, and a 0 amount keeps the row out of the export file.
            ItemDTO._Montante = CDbl(Row.Cells(dgtMontante.Name).Value)
            ItemDTO._TipoMovimento = TipoMovimento
            LDTONovo.Add(ItemDTO)
        Next
        sDGAEP.SaveExpMinSuplementos(FKExpFin, LDTONovo, UserHelper.LogUtilizadorIP)
        ' Reloading refreshes _PKExpMinSuplemento, which the export check reads.
        FillSuplementos()
        btGravaSuplementos.BackColor = Drawing.Color.White
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btExpSuplementos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExpSuplementos.Click
        If _LDTOSupl.Count = 0 Then Exit Sub
        ' Any row still without a key means the list has not been saved since it was loaded.
        If _LDTOSupl.Where(Function(x) x._PKExpMinSuplemento = 0).Count Then
            Utils.MostraMessageBox("Validação", "A listagem ainda não foi gravada")
            Exit Sub
        End If
        Dim FKExpFin As Integer = SaveRegistoExp()
        If FKExpFin = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim NomeFicheiro As String = Utils.GetPhysicalWebPathPastaTemporaria(Me, 0) & "\Suplementos.csv"
        Dim Linhas As New List(Of String)
        Dim CodSIOE As String = Trim(txtCodigoSIOE.Text)
        For Each Row As DALDTOsPESSOAL.DTOFinancasSuplemento In _LDTOSupl
            ' Rows whose amount is 0 are left out of the file.
            If Row._Montante = 0 Then Continue For
            Linhas.Add(Row._Nif & ";" & CodSIOE & ";" & Row._NumProcesso & ";" & Row._Frequencia & ";" &
                       Row._DesignacaoSuplemento & ";" & Utils.FormatarTexto2CasaDecimais(Row._Montante) & ";" & Row._TipoMovimento)
        Next
        IO.File.WriteAllLines(NomeFicheiro, Linhas.ToArray, System.Text.Encoding.Default)
        Me.Cursor = Cursors.Default
        Dim LogFicheiro() As Byte = IO.File.ReadAllBytes(NomeFicheiro)
        ' Supplement bytes go in the third argument of the log call.
        sDGAEP.SaveExpMinLOG(FKExpFin, Nothing, LogFicheiro, Nothing, UserHelper.LogUtilizadorIP)
        SendFile(NomeFicheiro, "Suplementos.csv", InovarMais.Core.Shared.DownloadContentType.Default)
        Try
            IO.File.Delete(NomeFicheiro)
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Links each dirty-warning helper to its save button and its grid before any data is loaded.
    ''' </summary>
    Private Sub MenuRemunSuplementos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirtyWarningDesempenho.SetWarningControl(btGravarDesempenho)
        dirtyWarningSuplementos.SetWarningControl(btGravaSuplementos)
        dirtyWarningDesempenho.SetControlsToHandlerWhenDirty(New Control() {DGDesempenho})
        dirtyWarningSuplementos.SetControlsToHandlerWhenDirty(New Control() {DGSuplementos})
    End Sub
End Class
