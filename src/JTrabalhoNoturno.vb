' Edits a caller-supplied list of night-work records (date and hours), shown in a grid with a
' running total. Records are added with btNovo, edited by double-clicking a row, or removed
' through the delete column after a yes/no prompt. Each change updates DTOHoras directly,
' refreshes the grid, recomputes the total and turns the save button red. Saving closes the form
' and raises AlterouDados with the total. DTOHoras must be set before PopulateForm, since the grid
' is built from it.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOsPESSOAL
Public Class JTrabalhoNoturno
    Inherits FormBase

#Region "Evento"
    ''' <summary>
    ''' Tells cmdActualizar whether to append a new record or overwrite the current row's record;
    ''' btNovo sets it True, and grid clicks reset it.
    ''' </summary>
    Private NovoRegisto As Boolean = False
    Public Event AlterouDados(TotalHoras As Double)
#End Region

#Region "Propriedades"

    Dim DTO_Horas As List(Of DTOMunicipioTrabalhoNoturno)
    <ComponentModel.Browsable(False)>
    Public Property DTOHoras As List(Of DTOMunicipioTrabalhoNoturno)
        Get
            Return DTO_Horas
        End Get
        Set(value As List(Of DTOMunicipioTrabalhoNoturno))
            DTO_Horas = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Adds one row per record and stores the record in the row Tag, so edit and delete reach the
    ''' same object held in DTOHoras.
    ''' </summary>
    Private Sub PreencheTabela()
        UiExtensions.Clear(DGDias)
        For Each reg In DTOHoras
            DGDias.Rows.Add(reg._Data, reg._Horas, "X")
            Dim line = DGDias.LastRow
            line.Cells("dgtApagar").ToolTipText = "Apagar Registo"
            line.Tag = reg
        Next
        CalculaTotal()
    End Sub

    ''' <summary>
    ''' Sums the hours column of every grid row, e.g. 2.5 and 3.25 give 5.75, then rounds to two
    ''' decimal places for txtTotalHoras.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim Total As Double = 0
        For Each reg As DataGridViewRow In DGDias.Rows
            Total += CDbl(reg.Cells(dgtNumHoras.Name).Value)
        Next
        txtTotalHoras.Text = UtilService.Arredonda(Total, 2)
    End Sub

#Region "POPULATE/DESPOPULATE"
    Sub PopulateForm()
        Cursor = Cursors.WaitCursor
        PreencheTabela()
        Cursor = Cursors.Default
    End Sub
#End Region

#Region "Actualizar/Validar"
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        PintaBotaoValidar(False)

        ' The event fires after the form is closed and disposed, and passes the displayed total
        ' text, which is converted to Double for the handler.
        Me.Close()
        Me.Dispose()
        RaiseEvent AlterouDados(txtTotalHoras.Text)
    End Sub


    ''' <summary>
    ''' Red marks changes not yet saved; otherwise the button goes back to white with blue text.
    ''' </summary>
    Private Sub PintaBotaoValidar(Vermelho As Boolean)
        If Vermelho Then
            CmdGravar.BackColor = Drawing.Color.Red
            CmdGravar.ForeColor = Drawing.Color.White
        Else
            CmdGravar.BackColor = Drawing.Color.White
            CmdGravar.ForeColor = Drawing.Color.FromArgb(CType(36, Int32), CType(152, Int32), CType(181, Int32))
        End If
    End Sub
#End Region

#Region "GRID"

    ''' <summary>
    ''' Acts only on the delete column of a data row; the record is removed only if the user
    ''' confirms, through the BotaoSimClicked handler.
    ''' </summary>
    Private Sub DGCGA_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGDias.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If DGDias.CurrentRow Is Nothing Then Exit Sub
        If Me.DGDias.Columns(e.ColumnIndex).Name <> dgtApagar.Name Then Exit Sub
        NovoRegisto = False
        PADados.Visible = False
        Dim FormMsg As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Apagar",
            .ConteudoMensagem = "Remover o Registo seleccionado?"
        }
        AddHandler FormMsg.BotaoSimClicked, AddressOf ApagaRegisto
        FormMsg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Removes the current row's record from both DTOHoras and the grid, then recomputes the total
    ''' without rebuilding the grid.
    ''' </summary>
    Private Sub ApagaRegisto()
        Dim reg As DTOMunicipioTrabalhoNoturno = DGDias.CurrentRow.Tag
        DTOHoras.Remove(reg)
        DGDias.Rows.Remove(DGDias.CurrentRow)
        DGDias.Update()
        PintaBotaoValidar(True)
        CalculaTotal()
        CmdGravar.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the double-clicked row's record into the edit panel and hides the save button until
    ''' cmdActualizar applies the edit.
    ''' </summary>
    Private Sub DGCGA_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGDias.CellDoubleClick
        Dim reg As DTOMunicipioTrabalhoNoturno
        NovoRegisto = False
        PADados.Visible = False
        If DGDias.CurrentRow Is Nothing Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        If Me.DGDias.Columns(e.ColumnIndex).Name = dgtApagar.Name Then Exit Sub
        Cursor = Cursors.WaitCursor
        reg = DGDias.Rows(e.RowIndex).Tag
        txtData.Text = reg._Data
        txtHoras.Text = reg._Horas
        PADados.Visible = True
        CmdGravar.Visible = False
        Cursor = Cursors.Default
    End Sub
#End Region

#Region "Manipulação dos Dados"
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btNovo.Click
        NovoRegisto = True
        txtData.Text = ""
        txtHoras.Text = "0"
        PADados.Visible = True
        CmdGravar.Visible = False
        Cursor = Cursors.Default
    End Sub
    Private Sub cmdActualizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdActualizar.Click

        Dim Horas As Double = 0
        ' An invalid date stops the update, but non-numeric hours are stored as zero.
        If Not IsDate(txtData.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Data")
            txtData.Focus()
            Exit Sub
        End If

        If IsNumeric(txtHoras.Text) Then Horas = txtHoras.Text
        Cursor = Cursors.WaitCursor

        If NovoRegisto Then
            DTOHoras.Add(New DTOMunicipioTrabalhoNoturno(0, 0, 0, txtData.Text, Horas))
        Else
            ' The record is taken from the current row, which is the one that was double-clicked,
            ' and changed in place, so the list holds the new values without any replacement.
            Dim RH As DTOMunicipioTrabalhoNoturno = DGDias.CurrentRow.Tag
            RH._Data = txtData.Text
            RH._Horas = Horas
        End If

        ' Rebuilding the grid shows the change and recomputes the total.
        PreencheTabela()
        CmdGravar.Visible = True
        PADados.Visible = False
        PintaBotaoValidar(True)

        Cursor = Cursors.Default

    End Sub
#End Region
End Class
