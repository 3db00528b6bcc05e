Imports InovarServices.DALDTOs

''' <summary>The work-accident absences of the month, ticked when the allowance pays them.</summary>
Public Class JFaltasAcidTrabalho
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Hands back the whole list, ticked and unticked, together with the day total of the ticked
    ''' absences only.
    ''' </summary>
    Public Delegate Sub AlterouDadosEventHandler(ByVal DTO As List(Of DTOVencimentoFaltasDescontar), ByVal TotalDias As Integer)
    Public Event AlterouDados As AlterouDadosEventHandler

    ''' <summary>
    ''' Set before PopulateForm. The rows' Tags point at these same objects, so saving changes their
    ''' Descontar directly.
    ''' </summary>
    Public Property DTOFaltas As List(Of DTOVencimentoFaltasDescontar)

    Friend WithEvents DGFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        DGFaltas = New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(10, 10), .Size = New Size(520, 260), .AllowUserToAddRows = False, .RowHeadersVisible = False}
        DGFaltas.Columns.Add("dgtData", "Data")
        DGFaltas.Columns.Add("dgtFalta", "Falta")
        DGFaltas.Columns.Add("dgtDias", "Dias")
        DGFaltas.Columns.Add("dgtTempos", "Tempos")
        DGFaltas.Columns.Add(New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn With {.Name = "dgtDescontar", .HeaderText = "Descontar"})
        ' Columns 0 to 3 are read-only, so only the Descontar tick can change.
        For i = 0 To 3 : DGFaltas.Columns(i).ReadOnly = True : Next
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(455, 278), .Size = New Size(75, 24)}
        Controls.Add(DGFaltas)
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Size = New Size(560, 350)
    End Sub

    ''' <summary>Lists the absences, each ticked when it is discounted.</summary>
    Public Sub PopulateForm()
        Text = "Faltas - Acidente de Trabalho"
        DGFaltas.Rows.Clear()
        ' A missing list becomes an empty one, so the grid shows no rows and saving still has a
        ' list to read.
        If DTOFaltas Is Nothing Then DTOFaltas = New List(Of DTOVencimentoFaltasDescontar)
        For Each f In DTOFaltas
            Dim i = DGFaltas.Rows.Add(f.Data_Falta, f.Nome_TipoFalta, f.Numero_Dias, f.Numero_Tempos, f.Descontar)
            DGFaltas.Rows(i).Tag = f
        Next
    End Sub

    ''' <summary>
    ''' Makes the grid read-only and hides Gravar, so the absences can only be viewed.
    ''' </summary>
    Public Sub BloqueiaDados()
        DGFaltas.ReadOnly = True
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Marks the ticked absences as discounted and hands back the list with the days they add up to.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGFaltas.Rows
            ' Each row writes its tick back onto the absence held in its Tag.
            CType(r.Tag, DTOVencimentoFaltasDescontar).Descontar = CBool(r.Cells("dgtDescontar").Value)
        Next
        Dim Descontadas = DTOFaltas.Where(Function(f) f.Descontar).ToList()
        Close()
        ' The form is closed and disposed before the event, so handlers get only the list and the
        ' total.
        Dispose()
        ' Days are summed only over discounted absences. For example, ticked absences of 2 and 3
        ' days and an unticked one of 5 give 5. CInt turns the sum into whole days.
        RaiseEvent AlterouDados(DTOFaltas, CInt(Descontadas.Sum(Function(f) f.Numero_Dias)))
    End Sub

End Class
