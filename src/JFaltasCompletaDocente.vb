Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

''' <summary>
''' The whole of one teacher's absence: the notice, its authorisation, the record and its ruling.
''' Read-only, except that a profile that may edit (PEditar / AcessoTotal) can change the
''' authorisation and the ruling; saving tells the page through GravouDados.
''' </summary>
Public Class JFaltasCompletaDocente
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised by AvisaGravou with display values for the page. Authorisation is "Sim", "Não" or
    ''' "--". The date is today as dd-MM-yyyy, followed by the record key. Its tempos come as text,
    ''' "0" without a record. The absence name is "--" without a record. The ruling is a word, or
    ''' empty when none is chosen.
    ''' </summary>
    Public Event GravouDados(TipoAutorizacao As String, DataAutorizacao As String, IDFaltaFuncionario As Integer, Tempos As String, Falta As String, TipoDespacho As String)

    <System.ComponentModel.Browsable(False)>
    Public Property idComunicacaoFalta As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property idFaltaFuncionario As Integer

    Protected ReadOnly sFaltas As New InovarServices.Pessoal.FaltasService
    ''' <summary>
    ''' When True, quantities show as tempos or days. A derived class that sets it False gets half
    ''' day, hours or days through Quantidade.
    ''' </summary>
    Protected Docente As Boolean = True
    Private ReadOnly lblComunicacao As New Label With {.AutoSize = False, .Dock = DockStyle.Fill}
    Private ReadOnly lblRegisto As New Label With {.AutoSize = False, .Dock = DockStyle.Fill}
    Private ReadOnly rdbAutorizo As New RadioButton With {.Text = "Autorizo", .AutoSize = True}
    Private ReadOnly rdbNaoAutorizo As New RadioButton With {.Text = "Não autorizo", .AutoSize = True}
    Private ReadOnly txtObsAutorizacao As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill}
    Private ReadOnly rdbDeferido As New RadioButton With {.Text = "Deferido", .AutoSize = True}
    Private ReadOnly rdbIndeferido As New RadioButton With {.Text = "Indeferido", .AutoSize = True}
    Private ReadOnly rdbRectificar As New RadioButton With {.Text = "Rectificar", .AutoSize = True}
    Private ReadOnly txtObsDespacho As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill}
    ''' <summary>
    ''' Hidden until PopulateForm finds that the profile may edit.
    ''' </summary>
    Protected ReadOnly CmdGravar As New Button With {.Text = "Gravar", .Visible = False}
    ''' <summary>
    ''' Kept so PopulateForm can disable the whole section when there is no notice or no right to
    ''' edit.
    ''' </summary>
    Private ReadOnly grpAutorizacao As GroupBox
    ''' <summary>
    ''' Kept so PopulateForm can disable the whole section when there is no record or no right to
    ''' edit.
    ''' </summary>
    Private ReadOnly grpDespacho As GroupBox

    Public Sub New()
        Text = "FALTA - INFORMAÇÃO COMPLETA"
        Size = New Drawing.Size(640, 560)
        StartPosition = FormStartPosition.CenterParent
        ' Five fixed-height rows hold the notice, authorisation, record, ruling and buttons.
        ' Together they take 110+110+110+130+40 = 500 of the form's 560 pixels.
        Dim grelha As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 5}
        For Each altura In {110, 110, 110, 130, 40}
            grelha.RowStyles.Add(New RowStyle(SizeType.Absolute, altura))
        Next
        grelha.Controls.Add(Grupo("Comunicação", lblComunicacao), 0, 0)
        ' Each set of radio buttons shares one panel, so checking one clears only the others in
        ' its set.
        grpAutorizacao = Grupo("Autorização", Linha(rdbAutorizo, rdbNaoAutorizo), txtObsAutorizacao)
        grelha.Controls.Add(grpAutorizacao, 0, 1)
        grelha.Controls.Add(Grupo("Registo da falta", lblRegisto), 0, 2)
        grpDespacho = Grupo("Despacho", Linha(rdbDeferido, rdbIndeferido, rdbRectificar), txtObsDespacho)
        grelha.Controls.Add(grpDespacho, 0, 3)
        Dim btFechar As New Button With {.Text = "Fechar"}
        AddHandler btFechar.Click, Sub() Close()
        AddHandler CmdGravar.Click, AddressOf CmdGravar_Click
        grelha.Controls.Add(Linha(CmdGravar, btFechar), 0, 4)
        Controls.Add(grelha)
    End Sub

    ''' <summary>
    ''' Lays the given controls side by side in a flow panel.
    ''' </summary>
    Private Shared Function Linha(ParamArray controlos As System.Windows.Forms.Control()) As FlowLayoutPanel
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True}
        p.Controls.AddRange(controlos)
        Return p
    End Function

    ''' <summary>
    ''' Stacks the given controls one per row in a one-column table inside a titled group box.
    ''' </summary>
    Private Shared Function Grupo(titulo As String, ParamArray controlos As System.Windows.Forms.Control()) As GroupBox
        Dim g As New GroupBox With {.Text = titulo, .Dock = DockStyle.Fill}
        Dim p As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1}
        For Each c In controlos
            p.Controls.Add(c)
        Next
        g.Controls.Add(p)
        Return g
    End Function

    ''' <summary>Shows the notice and record of the person; conf (or Nothing) decides whether authorisation and ruling may be changed.</summary>
    Public Sub PopulateForm(conf As configuracaodeAcesso, PKPessoal As Integer)
        ' The notice is read only when its key is not 0.
        Dim c = If(idComunicacaoFalta = 0, Nothing, sFaltas.LeDadosComunicacaoFaltas(idComunicacaoFalta))
        If c IsNot Nothing Then
            lblComunicacao.Text = "Dia: " & c.Dia_Falta & "   Criada em: " & c.Data_Comunicacao & vbCrLf & Quantidade(c.NumDias_Falta, c.Tempos_Falta, c.Horas_Falta, c.Meio_Dia) &
                                  "   Plano de aula entregue: " & If(c.Entregou_Plano, "Sim", "Não") & vbCrLf & "Motivo: " & c.Motivo_Falta
            ' "A" checks Autorizo and "N" checks Não autorizo. Any other value, such as "P",
            ' leaves both clear.
            rdbAutorizo.Checked = c.Autorizacao_Falta = "A"
            rdbNaoAutorizo.Checked = c.Autorizacao_Falta = "N"
            txtObsAutorizacao.Text = c._ObservacoesAutorizacao
        Else
            lblComunicacao.Text = "Sem comunicação."
            ' Without a notice, the authorisation section is disabled regardless of the user's
            ' rights.
            grpAutorizacao.Enabled = False
        End If
        ' Reads the records of the same group and picks the one with this key. When that key is
        ' absent, FirstOrDefault gives Nothing and the absence is treated as unrecorded.
        Dim r = If(idFaltaFuncionario = 0, Nothing, sFaltas.DaRegistosFaltasFuncionarioMesmoGrupo(idFaltaFuncionario).FirstOrDefault(Function(x) x.PK_FaltaFuncionario = idFaltaFuncionario))
        If r IsNot Nothing Then
            Dim f = sFaltas.GetFaltaFuncionario(idFaltaFuncionario)
            ' A record with no tempos, no hours and no half day counts as 1 day; otherwise days is
            ' 0. For example, a teacher's record with Tempos 3 shows "Tempos: 3". The doctor line
            ' appears only when a cédula is present.
            lblRegisto.Text = r.NomeFalta & "   Dia: " & r.Data_Falta & vbCrLf & Quantidade(If(r.Tempos = 0 AndAlso r.Horas = 0 AndAlso Not r.Meio_Dia, 1, 0), r.Tempos, r.Horas, r.Meio_Dia) &
                              If(f.Cedula_Medico <> "", vbCrLf & "Convenção: " & f.Numero_Convencao & "   Cédula do médico: " & f.Cedula_Medico & "   Centro de saúde: " & f._CentroSaudeCodigo & " " & f._CentroSaudeDescricao, "")
            ' Deferido and Indeferido each need a ruling date, and Rectificar overrides both. For
            ' example, Deferido True with an empty date leaves no button checked.
            rdbDeferido.Checked = r.Data_Deferido <> "" AndAlso r.Deferido AndAlso Not r.Rectificar_RegistoFalta
            rdbIndeferido.Checked = r.Data_Deferido <> "" AndAlso Not r.Deferido AndAlso Not r.Rectificar_RegistoFalta
            rdbRectificar.Checked = r.Rectificar_RegistoFalta
            txtObsDespacho.Text = r.InformServicos
        Else
            lblRegisto.Text = "Falta não registada."
            grpDespacho.Enabled = False
        End If
        ' Editing needs a profile with PEditar or AcessoTotal, and a Nothing profile means
        ' read-only. A section already disabled above stays disabled.
        Dim pode = conf IsNot Nothing AndAlso (conf.PEditar OrElse conf.AcessoTotal)
        CmdGravar.Visible = pode
        grpAutorizacao.Enabled = grpAutorizacao.Enabled AndAlso pode
        grpDespacho.Enabled = grpDespacho.Enabled AndAlso pode
    End Sub

    ''' <summary>
    ''' For teachers, tempos show when above 0, otherwise days. For others, half day comes first,
    ''' then hours above 0, then days. For example, 2 hours without a half day shows "Horas: 2".
    ''' </summary>
    Private Function Quantidade(dias As Integer, tempos As Integer, horas As Decimal, meioDia As Boolean) As String
        If Docente Then Return If(tempos > 0, "Tempos: " & tempos, "Dias: " & dias)
        Return If(meioDia, "Meio dia", If(horas > 0, "Horas: " & horas, "Dias: " & dias))
    End Function

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs)
        ' Authorisation is saved only when there is a notice and one of its buttons is checked.
        ' The False argument is passed as it stands.
        If idComunicacaoFalta <> 0 AndAlso (rdbAutorizo.Checked OrElse rdbNaoAutorizo.Checked) Then
            sFaltas.SaveAutorizacaoFaltas(idComunicacaoFalta, rdbAutorizo.Checked, False, txtObsAutorizacao.Text, UserHelper.LogUtilizadorIP)
        End If
        ' Takes the ruling word from the checked button, or an empty string when none is checked,
        ' in which case nothing is saved.
        Dim despacho = If(rdbDeferido.Checked, "Deferido", If(rdbIndeferido.Checked, "Indeferido", If(rdbRectificar.Checked, "Rectificar", "")))
        If idFaltaFuncionario <> 0 AndAlso despacho <> "" Then
            sFaltas.SaveDespachoFalta(idFaltaFuncionario, rdbDeferido.Checked, rdbIndeferido.Checked, rdbRectificar.Checked, txtObsDespacho.Text, UserHelper.LogUtilizadorIP)
        End If
        ' Both are read again after saving, so the event carries the stored values rather than the
        ' screen's.
        Dim c = If(idComunicacaoFalta = 0, Nothing, sFaltas.LeDadosComunicacaoFaltas(idComunicacaoFalta))
        Dim f = If(idFaltaFuncionario = 0, Nothing, sFaltas.GetFaltaFuncionario(idFaltaFuncionario))
        ' With no notice, or a notice still at "P", authorisation shows as "--".
        Dim tipoAut = If(c Is Nothing OrElse c.Autorizacao_Falta = "P", "--", If(c.Autorizacao_Falta = "A", "Sim", "Não"))
        ' The absence name is looked up only when a record was read.
        Dim nomeFalta = If(f Is Nothing, "--", sFaltas.DaRegistosFaltasFuncionarioMesmoGrupo(idFaltaFuncionario).First(Function(x) x.PK_FaltaFuncionario = idFaltaFuncionario).NomeFalta)
        ' The date handed on is always today, whether or not the authorisation was changed.
        AvisaGravou(tipoAut, Date.Today.ToString("dd-MM-yyyy"), idFaltaFuncionario, f, nomeFalta, despacho)
        Close()
    End Sub

    ''' <summary>
    ''' Overridable so a derived class can report the save its own way. This version turns the
    ''' record into its tempos text, "0" when there is no record.
    ''' </summary>
    Protected Overridable Sub AvisaGravou(TipoAutorizacao As String, DataAutorizacao As String, IDFaltaFuncionario As Integer, Registo As DTOFaltasFuncionario, Falta As String, TipoDespacho As String)
        RaiseEvent GravouDados(TipoAutorizacao, DataAutorizacao, IDFaltaFuncionario, If(Registo Is Nothing, "0", CStr(Registo.Tempos)), Falta, TipoDespacho)
    End Sub

End Class
