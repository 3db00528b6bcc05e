Imports Gizmox.WebGUI.Forms

''' <summary>Marks which of a person's absence records were deducted from a salary (the page's "Venc." column).</summary>
Public Class JMarcarFaltasDescVencimento
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised only after the marks are saved and the form has closed, so the caller can reload its
    ''' absence list.
    ''' </summary>
    Public Event GravouDados()

    ''' <summary>
    ''' Docente chooses which list PopulateForm reads and whether the quantity column says periods
    ''' or hours. Set it, along with the matching list, before PopulateForm.
    ''' </summary>
    Public Property Docente As Boolean
    Public Property listaFaltasD As List(Of FaltaDocente)
    Public Property listaFaltasND As List(Of FaltaNaoDocente)
    Public ReadOnly CmdGravar As New Button With {.Text = "Gravar", .Dock = DockStyle.Bottom}
    Private ReadOnly DGFaltas As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                       .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Text = "FALTAS QUE DESCONTAM NO VENCIMENTO"
        Size = New Drawing.Size(640, 420)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(DGFaltas)
        Controls.Add(CmdGravar)
        AddHandler CmdGravar.Click, AddressOf CmdGravar_Click
    End Sub

    ''' <summary>Lists the records (rows with a record) of the list given, each with a box to tick.</summary>
    Public Sub PopulateForm()
        ' Columns are added without clearing first, so PopulateForm is called once per instance.
        DGFaltas.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Desconta", .HeaderText = "Desconta"})
        DGFaltas.Columns.Add("Data", "Data")
        DGFaltas.Columns.Add("Falta", "Falta")
        DGFaltas.Columns.Add("Quantidade", If(Docente, "Tempos", "Horas"))
        ' Only the tick column stays editable.
        For Each c As DataGridViewColumn In DGFaltas.Columns
            c.ReadOnly = c.Name <> "Desconta"
        Next
        If Docente Then
            ' Entries whose idFaltaFuncionario is 0 have no record to mark and are left out. Each
            ' row's Tag keeps the record id for the save.
            For Each f In listaFaltasD.Where(Function(x) x.idFaltaFuncionario <> 0)
                DGFaltas.Rows(DGFaltas.Rows.Add(False, f.DataFalta, f.TipoFalta, f.NumeroTempos)).Tag = f.idFaltaFuncionario
            Next
        Else
            For Each f In listaFaltasND.Where(Function(x) x.idFaltaFuncionario <> 0)
                ' A half-day absence shows as 1/2 in place of its hours.
                DGFaltas.Rows(DGFaltas.Rows.Add(False, f.DataFalta, f.TipoFalta, If(f.MeioDia, "1/2", CStr(f.NumeroHoras)))).Tag = f.idFaltaFuncionario
            Next
        End If
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs)
        ' EndEdit commits a tick that is still being edited, so the last box clicked is counted.
        DGFaltas.EndEdit()
        ' An untouched checkbox cell holds Nothing, which is read as False. Only the Tag ids of
        ' ticked rows are collected.
        Dim marcadas = DGFaltas.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(If(r.Cells("Desconta").Value, False))).Select(Function(r) CInt(r.Tag)).ToList
        ' With nothing ticked a warning is shown, nothing is saved and the form stays open.
        If marcadas.Count = 0 Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou nenhuma falta.")
            Exit Sub
        End If
        ' All ticked ids go to the service in a single call along with the user's log data.
        ' Closing and the event follow only after that call returns.
        Call New InovarServices.Pessoal.FaltasService().MarcaDescontouVencimento(marcadas, True, UserHelper.LogUtilizadorIP)
        Close()
        RaiseEvent GravouDados()
    End Sub

End Class
