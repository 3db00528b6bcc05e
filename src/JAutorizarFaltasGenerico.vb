Imports Gizmox.WebGUI.Forms

''' <summary>Authorises (or not) at once several pending notices of one person.</summary>
Public Class JAutorizarFaltasGenerico
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouAutorizacoes()

    Private ReadOnly lblPessoa As New Label With {.Dock = DockStyle.Top, .Height = 24}
    Private ReadOnly DGFaltas As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                       .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private ReadOnly rdbAutorizo As New RadioButton With {.Text = "Autorizo", .Checked = True, .AutoSize = True}
    Private ReadOnly rdbNaoAutorizo As New RadioButton With {.Text = "Não autorizo", .AutoSize = True}
    Private ReadOnly txtObservacoes As New TextBox With {.Width = 300}
    Private ReadOnly CmdGravar As New Button With {.Text = "Gravar"}

    Public Sub New()
        Text = "AUTORIZAR FALTAS"
        Size = New Drawing.Size(640, 420)
        StartPosition = FormStartPosition.CenterParent
        Dim fundo As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        fundo.Controls.AddRange({rdbAutorizo, rdbNaoAutorizo, New Label With {.Text = "Obs.:", .AutoSize = True}, txtObservacoes, CmdGravar})
        Controls.Add(DGFaltas)
        Controls.Add(lblPessoa)
        Controls.Add(fundo)
        ' The controls are not declared WithEvents, so the click handler is attached here.
        AddHandler CmdGravar.Click, AddressOf CmdGravar_Click
    End Sub

    ''' <summary>Lists the person's notices still waiting for authorisation (no answer yet), each with a box.</summary>
    Public Sub PopulateForm(Processo As Integer, Nome As String, Docente As Boolean, LFaltasD As List(Of FaltaDocente), LFaltasND As List(Of FaltaNaoDocente), FKPessoal As Integer)
        lblPessoa.Text = Processo & " - " & Nome
        DGFaltas.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Autorizar", .HeaderText = ""})
        DGFaltas.Columns.Add("Dia", "Dia")
        DGFaltas.Columns.Add("Quantidade", If(Docente, "Tempos", "Horas"))
        DGFaltas.Columns.Add("Motivo", "Motivo")
        For Each c As DataGridViewColumn In DGFaltas.Columns
            ' Only the checkbox column can be edited; date, quantity and reason are for display
            ' only.
            c.ReadOnly = c.Name <> "Autorizar"
        Next
        If Docente Then
            ' A notice is pending when it has a notice id and its authorisation is still "--".
            ' Each one starts ticked, so saving without changes applies the decision to all of
            ' them.
            For Each f In LFaltasD.Where(Function(x) x.idComunicacaoFalta <> 0 AndAlso x.TipoAutorizacao = "--")
                ' The Tag keeps the notice id that CmdGravar_Click sends to the service.
                DGFaltas.Rows(DGFaltas.Rows.Add(True, f.DataComunicacao, f.NumeroTempos, f.MotivoFaltaCD)).Tag = f.idComunicacaoFalta
            Next
        Else
            For Each f In LFaltasND.Where(Function(x) x.idComunicacaoFalta <> 0 AndAlso x.TipoAutorizacao = "--")
                ' A half day is shown as "1/2"; otherwise the number of hours is shown.
                DGFaltas.Rows(DGFaltas.Rows.Add(True, f.DataComunicacao, If(f.MeioDia, "1/2", CStr(f.NumeroHoras)), f.MotivoFaltaCND)).Tag = f.idComunicacaoFalta
            Next
        End If
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs)
        ' EndEdit commits a checkbox the user is still editing; without it, the last click might
        ' not be counted.
        DGFaltas.EndEdit()
        ' A cell with no value counts as unticked.
        Dim ids = DGFaltas.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(If(r.Cells("Autorizar").Value, False))).Select(Function(r) CInt(r.Tag)).ToList
        If ids.Count = 0 Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou nenhuma comunicação.")
            Exit Sub
        End If
        Dim sF As New InovarServices.Pessoal.FaltasService
        For Each id In ids
            ' The same decision and note go to every ticked notice, one service call each.
            sF.SaveAutorizacaoFaltas(id, rdbAutorizo.Checked, False, txtObservacoes.Text, UserHelper.LogUtilizadorIP)
        Next
        Close()
        ' The event is raised after Close, so the caller reloads with the window already gone.
        RaiseEvent GravouAutorizacoes()
    End Sub

End Class
