Imports Gizmox.WebGUI.Forms

''' <summary>Registers at once, with one absence type, several authorised notices of one person that have no record yet.</summary>
Public Class JRegistarFaltasGenerico
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouRegistoFaltas()

    Private ReadOnly lblPessoa As New Label With {.Dock = DockStyle.Top, .Height = 24}
    Private ReadOnly DGFaltas As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                       .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private ReadOnly cmbTipoFalta As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 320}
    Private ReadOnly CmdGravar As New Button With {.Text = "Registar"}
    ''' <summary>
    ''' The person and the teacher flag are kept from PopulateForm because the save needs them.
    ''' </summary>
    Private _PKPessoal As Integer
    Private _Docente As Boolean

    Public Sub New()
        Text = "REGISTAR FALTAS"
        Size = New Drawing.Size(640, 420)
        StartPosition = FormStartPosition.CenterParent
        ' The bottom strip lays out the label, the type list and the button from left to right.
        Dim fundo As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        fundo.Controls.AddRange({New Label With {.Text = "Falta:", .AutoSize = True}, cmbTipoFalta, CmdGravar})
        Controls.Add(DGFaltas)
        Controls.Add(lblPessoa)
        Controls.Add(fundo)
        AddHandler CmdGravar.Click, AddressOf CmdGravar_Click
    End Sub

    Public Sub PopulateForm(PKPessoal As Integer, Processo As Integer, Nome As String, Docente As Boolean, LFaltasD As List(Of FaltaDocente), LFaltasND As List(Of FaltaNaoDocente))
        _PKPessoal = PKPessoal
        _Docente = Docente
        lblPessoa.Text = Processo & " - " & Nome
        ' The type list is built as a two-column table for FillCombo, with ID as the value and
        ' "Letra - Descricao" as the text shown.
        Dim tipos As New DataTable
        tipos.Columns.Add("ID", GetType(Integer))
        tipos.Columns.Add("Descricao", GetType(String))
        ' Types that GetListFaltasNaoMostra returns for this kind of staff are left out of the
        ' list.
        Dim naoMostra = New InovarServices.Pessoal.FaltasService().GetListFaltasNaoMostra(Docente)
        For Each f In New InovarServices.GLOBAL_.ComboBoxService().DaListaFaltas(UserHelper.EscolaMultiMoeda).Where(Function(x) Not naoMostra.Contains(x.PK_Falta))
            tipos.Rows.Add(f.PK_Falta, f.Letra & " - " & f.Descricao)
        Next
        Gui.FillCombo(cmbTipoFalta, tipos, "Descricao", "ID")
        ' Columns are added without clearing, so each instance is filled once.
        DGFaltas.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Registar", .HeaderText = ""})
        DGFaltas.Columns.Add("Dia", "Dia")
        DGFaltas.Columns.Add("Quantidade", If(Docente, "Tempos", "Horas"))
        DGFaltas.Columns.Add("Motivo", "Motivo")
        For Each c As DataGridViewColumn In DGFaltas.Columns
            c.ReadOnly = c.Name <> "Registar"
        Next
        If Docente Then
            ' A notice is offered only if it exists (idComunicacaoFalta not 0), has no record yet
            ' (idFaltaFuncionario 0) and is authorised, with TipoAutorizacao compared in upper
            ' case to SIM. These rows start ticked, and the Tag holds the notice id.
            For Each f In LFaltasD.Where(Function(x) x.idComunicacaoFalta <> 0 AndAlso x.idFaltaFuncionario = 0 AndAlso UCase(x.TipoAutorizacao) = "SIM")
                DGFaltas.Rows(DGFaltas.Rows.Add(True, f.DataComunicacao, f.NumeroTempos, f.MotivoFaltaCD)).Tag = f.idComunicacaoFalta
            Next
        Else
            For Each f In LFaltasND.Where(Function(x) x.idComunicacaoFalta <> 0 AndAlso x.idFaltaFuncionario = 0 AndAlso UCase(x.TipoAutorizacao) = "SIM")
                ' A half-day notice shows as 1/2 in place of its hours.
                DGFaltas.Rows(DGFaltas.Rows.Add(True, f.DataComunicacao, If(f.MeioDia, "1/2", CStr(f.NumeroHoras)), f.MotivoFaltaCND)).Tag = f.idComunicacaoFalta
            Next
        End If
    End Sub

    ''' <summary>Each ticked notice becomes a record of the type chosen, with the notice's day, periods or hours and reason.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs)
        ' EndEdit commits the box being edited before the ticks are read.
        DGFaltas.EndEdit()
        ' A SelectedValue of Nothing becomes 0, which stops the save with a message.
        Dim idFalta = CInt(If(cmbTipoFalta.SelectedValue, 0))
        If idFalta = 0 Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Falta.")
            Exit Sub
        End If
        ' An untouched checkbox cell is read as False. The ticked rows' Tags give the notice ids.
        Dim ids = DGFaltas.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(If(r.Cells("Registar").Value, False))).Select(Function(r) CInt(r.Tag)).ToList
        If ids.Count = 0 Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou nenhuma comunicação.")
            Exit Sub
        End If
        Dim sF As New InovarServices.Pessoal.FaltasService
        For Each id In ids
            ' Each notice is reread from the service, so the record takes the stored day, periods,
            ' hours, half-day flag and reason, not the grid cells.
            Dim c = sF.LeDadosComunicacaoFaltas(id)
            ' A result of 4 is treated as an absence that already exists on that day. That notice
            ' is skipped with a message while the others still go on, so one clash does not stop
            ' the batch.
            If sF.VerificaPodeGravarFaltaNoDia(_PKPessoal, c._DiaFaltaDate, _Docente, c.Tempos_Falta, c.SegFalta_Dia, c.Horas_Falta, c.Meio_Dia) = 4 Then
                Utils.MostraMessageBox("Validação de Dados", "Já existe uma falta no dia " & c.Dia_Falta & ".")
                Continue For
            End If
            ' Non-teachers save 0 periods. The notice id and its record group tie the new record
            ' to the notice it came from.
            sF.GravaFaltasNormal(0, _PKPessoal, c.Dia_Falta, If(_Docente, c.Tempos_Falta, 0), idFalta, c.SegFalta_Dia, 0, "", "", c.Meio_Dia, c.Horas_Falta, "", c.Motivo_Falta,
                                 id, sF.DaGrupoRegistoFaltasPelaComunicacao(id), False, "", "", UserHelper.LogUtilizadorIP, False)
        Next
        ' The form closes and the event fires even when every notice was skipped.
        Close()
        RaiseEvent GravouRegistoFaltas()
    End Sub

End Class
