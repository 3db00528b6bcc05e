Imports Gizmox.WebGUI.Forms

''' <summary>Picks teachers from the list; Validou hands on their keys.</summary>
Public Class JEscolheDocentes
    Inherits InovarMais.Core.Web.FormBase

    Public Event Validou(PKsPessoal As List(Of Integer))

    Private ReadOnly DGDocentes As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                         .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private ReadOnly CmdValidar As New Button With {.Text = "Validar", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "ESCOLHER DOCENTES"
        Size = New Drawing.Size(420, 480)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(DGDocentes)
        Controls.Add(CmdValidar)
        AddHandler CmdValidar.Click, AddressOf CmdValidar_Click
    End Sub

    Public Sub PopulateForm()
        DGDocentes.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Escolhido", .HeaderText = ""})
        DGDocentes.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Nome", .HeaderText = "Docente", .ReadOnly = True})
        For Each d In New InovarServices.Pessoal.PessoalService().GetListaPessoalDocente()
            ' Each row shows the pair's Value and keeps its Key in Tag. Validar hands these keys
            ' on.
            DGDocentes.Rows(DGDocentes.Rows.Add(False, d.Value)).Tag = d.Key
        Next
    End Sub

    Private Sub CmdValidar_Click(sender As Object, e As EventArgs)
        ' Commits a tick that is still being edited. Without this, the last clicked box might not
        ' yet be in its cell value.
        DGDocentes.EndEdit()
        ' A tick cell that was never touched holds Nothing. If(…, False) turns that into False
        ' before CBool reads it.
        Dim escolhidos = DGDocentes.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(If(r.Cells("Escolhido").Value, False))).Select(Function(r) CInt(r.Tag)).ToList
        ' With nothing ticked, the form stays open and Validou is not raised.
        If escolhidos.Count = 0 Then
            Utils.MostraMessageBox("Validação de Campos", "Não escolheu nenhum docente.")
            Exit Sub
        End If
        Close()
        RaiseEvent Validou(escolhidos)
    End Sub

End Class
