Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''' An accumulated service record between two dates (TabTempoServico's "Registo entre datas"): the period as chosen, with the
''' school, its days for seniority, retirement and progression and a note; Gravar saves it in the staff member's service time
''' (year -1, "Acumulado", the accumulated records' year, with the bond's name) and raises GravouDados.
''' </summary>
Public Class JTempoAcumulado
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouDados()

    Private _IDFuncionario As Integer
    Private _Tempo As DTOPessoalTempoServico

    Friend WithEvents lblPeriodo As New Label With {.Name = "lblPeriodo", .AutoSize = True, .Location = New System.Drawing.Point(8, 10)}
    Friend WithEvents txtEscola As New TextBox With {.Name = "txtEscola", .Location = New System.Drawing.Point(150, 36), .Width = 260}
    Friend WithEvents txtAntiguidade As New TextBox With {.Name = "txtAntiguidade", .Location = New System.Drawing.Point(150, 64), .Width = 80}
    Friend WithEvents txtAposentacao As New TextBox With {.Name = "txtAposentacao", .Location = New System.Drawing.Point(150, 92), .Width = 80}
    Friend WithEvents txtProgressao As New TextBox With {.Name = "txtProgressao", .Location = New System.Drawing.Point(150, 120), .Width = 80}
    Friend WithEvents txtObservacoes As New TextBox With {.Name = "txtObservacoes", .Location = New System.Drawing.Point(150, 148), .Width = 260}
    Friend WithEvents btGravar As New Button With {.Name = "btGravar", .Text = "Gravar", .Location = New System.Drawing.Point(335, 178)}

    Public Sub New()
        ClientSize = New System.Drawing.Size(420, 210)
        Dim y = 39
        For Each t In {"Escola", "Dias de antiguidade", "Dias de aposentação", "Dias de progressão", "Observações"}
            Controls.Add(New Label With {.Text = t, .AutoSize = True, .Location = New System.Drawing.Point(8, y)})
            y += 28
        Next
        Controls.Add(lblPeriodo) : Controls.Add(txtEscola) : Controls.Add(txtAntiguidade) : Controls.Add(txtAposentacao)
        Controls.Add(txtProgressao) : Controls.Add(txtObservacoes) : Controls.Add(btGravar)
    End Sub

    ''' <summary>Shows the period; the days start as the whole period (end date included) unless the record already has them.</summary>
    Public Sub PopulateForm(IDFuncionario As Integer, Tempo As DTOPessoalTempoServico)
        _IDFuncionario = IDFuncionario
        _Tempo = Tempo
        lblPeriodo.Text = "De " & Tempo.DataInicio & " a " & Tempo.DataFim
        Dim dias = 0
        Dim inicio, fim As Date
        Dim formatos = {"dd-MM-yyyy", "d-M-yyyy", "dd/MM/yyyy", "d/M/yyyy"}
        If Date.TryParseExact(Tempo.DataInicio, formatos, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, inicio) AndAlso
           Date.TryParseExact(Tempo.DataFim, formatos, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fim) Then
            dias = CInt((fim - inicio).TotalDays) + 1
        End If
        txtEscola.Text = Tempo.Escola
        txtAntiguidade.Text = CStr(If(Tempo.Antiguidade > 0, Tempo.Antiguidade, dias))
        txtAposentacao.Text = CStr(If(Tempo.Aposentacao > 0, Tempo.Aposentacao, dias))
        txtProgressao.Text = CStr(If(Tempo.Progressao > 0, Tempo.Progressao, dias))
        txtObservacoes.Text = Tempo.Observacoes
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim erros As String = ""
        For Each c In {Tuple.Create(txtAntiguidade, "antiguidade"), Tuple.Create(txtAposentacao, "aposentação"), Tuple.Create(txtProgressao, "progressão")}
            If Not IsNumeric(c.Item1.Text) OrElse CInt(Val(c.Item1.Text)) < 0 Then erros &= "Dias de " & c.Item2 & " inválidos." & vbCrLf
        Next
        If erros <> "" Then
            Utils.MostraMessageBox("Validação de Campos", erros)
            Exit Sub
        End If
        ' Saved as JTempoServico saves its "Acumulado" year: the year's text and the bond's abbreviation and name (by the school's region).
        Dim vinculo As New InovarDal.DALPESSOAL.Me_Acesso(_Tempo.FK_Vinculo)
        _Tempo.Ano = -1
        _Tempo.AnoDescricao = "Acumulado"
        _Tempo.Abreviatura_Vinculo = vinculo.Abreviatura
        _Tempo.Vinculo = If(UserHelper.EscolaEscolaContinente, vinculo.VinculoContinente, vinculo.VinculoIlhas)
        _Tempo.Escola = Trim(txtEscola.Text)
        _Tempo.Antiguidade = CInt(Val(txtAntiguidade.Text))
        _Tempo.Aposentacao = CInt(Val(txtAposentacao.Text))
        _Tempo.Progressao = CInt(Val(txtProgressao.Text))
        _Tempo.Tempo_Decorrido = _Tempo.Antiguidade
        _Tempo.Observacoes = txtObservacoes.Text
        _Tempo.PK_PessoalTempoServico = New PessoalService().GravaPessoalTempoServico(_IDFuncionario, _Tempo, UserHelper.LogUtilizadorIP)
        Close()
        RaiseEvent GravouDados()
    End Sub

End Class
