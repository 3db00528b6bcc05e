' Edits a list of overtime entries, each a date and a number of hours, shown in the DGDias grid
' with a running total. The caller assigns DTOHoras and then calls PopulateForm. Double-clicking a
' row or pressing btNovo opens the PADados panel, and cmdActualizar either appends a new entry or
' changes the selected one, then rebuilds the grid. Deleting asks for confirmation first.
' CmdGravar closes the form and raises AlterouDados with the displayed total.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL

Imports InovarServices

Public Class JHorasExtra

#Region "Construtor e Dispose"
    Public Sub New()

        ' Chamada requerida pelo Designer Web Forms
        InitializeComponent()

    End Sub
#End Region

#Region "Variavéis Locais"
    ''' <summary>
    ''' Set to True only by btNovo and reset to False by the grid click handlers; cmdActualizar
    ''' reads it to choose between adding an entry and editing the current row's entry.
    ''' </summary>
    Private NovoRegisto As Boolean = False
#End Region

#Region "Propriedades e Eventos"
    Public Event AlterouDados(ByVal TotalHoras As Double)

    ''' <summary>
    ''' The setter keeps the caller's list reference, so additions, edits and removals here change
    ''' that same list.
    ''' </summary>
    Dim DTO_Horas As List(Of DTOMunicipioHorasExtra)
    <ComponentModel.Browsable(False)>
    Public Property DTOHoras() As List(Of DTOMunicipioHorasExtra)
        Get
            Return DTO_Horas
        End Get
        Set(ByVal value As List(Of DTOMunicipioHorasExtra))
            DTO_Horas = value
        End Set
    End Property

    ''' <summary>
    ''' Each row's Tag holds its source entry so that deleting and editing can reach the object. The
    ''' grid is cleared first so rebuilding never duplicates rows, and DTOHoras must be set before
    ''' this runs.
    ''' </summary>
    Private Sub PreencheTabela()
        DGDias.Clear
        For Each Row As DTOMunicipioHorasExtra In DTOHoras
            Me.DGDias.Rows.Add(Row._Data.ToShortDateString, Row._Horas, "X")
            Dim Linha As DataGridViewRow = DGDias.LastRow
            Linha.Cells("dgtApagar").ToolTipText = "Apagar Registo"
            Linha.Tag = Row
        Next
        CalculaTotal
    End Sub
    ''' <summary>
    ''' The sum is taken from the grid's hours column, not from the list. For example, 2.5 + 1.25
    ''' gives 3.75, rounded to two decimals.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim Total As Double = 0
        For Each RowBD As DataGridViewRow In DGDias.Rows
            Total += CDbl(RowBD.Cells(dgtNumHoras.Name).Value)
        Next
        txtTotalHoras.Text = InovarServices.GLOBAL_.UtilService.Arredonda(Total, 2)
    End Sub

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        PreencheTabela
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The event value is parsed back from the total text box after the form has been closed and
    ''' disposed.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        PintaBotaoValidar(False)
        MyBase.Close
        MyBase.Dispose
        RaiseEvent AlterouDados(CDbl(txtTotalHoras.Text))
    End Sub
    ''' <summary>
    ''' Red marks unapplied changes; deleting or updating sets it, and saving resets it.
    ''' </summary>
    Private Sub PintaBotaoValidar(ByVal Vermelho As Boolean)
        If Vermelho Then
            CmdGravar.BackColor = Color.Red
            CmdGravar.ForeColor = Color.White
        Else
            CmdGravar.BackColor = Color.White
            CmdGravar.ForeColor = Color.FromArgb(36, 152, 181)
        End If
    End Sub
    Private Sub DGCGA_CellClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGDias.CellClick
        ' Clicks on the header row (index -1) are ignored.
        If e.RowIndex = -1 Then Exit Sub
        If Not DGDias.CurrentRow Is Nothing Then
            If DGDias.Columns(e.ColumnIndex).Name = dgtApagar.Name Then
                NovoRegisto = False
                PADados.Visible = False
                Dim dialogo As New MyYesOrNoMessageBox
                dialogo.TituloMensagem = "Apagar"
                dialogo.ConteudoMensagem = "Remover o Registo selecionado?"
                ' The row is removed only if the user confirms.
                AddHandler dialogo.BotaoSimClicked, AddressOf ApagaRegisto
                dialogo.ShowDialog
            End If
        End If
    End Sub
    ''' <summary>
    ''' Relies on CurrentRow still being the clicked row, and removes it from both the list and the
    ''' grid so they stay aligned.
    ''' </summary>
    Private Sub ApagaRegisto()
        Dim Registo As DTOMunicipioHorasExtra = CType(DGDias.CurrentRow.Tag, DTOMunicipioHorasExtra)
        Me.DTOHoras.Remove(Registo)
        DGDias.Rows.Remove(DGDias.CurrentRow)
        DGDias.Update
        PintaBotaoValidar(True)
        CalculaTotal
        CmdGravar.Visible = True
    End Sub
    Private Sub DGCGA_CellDoubleClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGDias.CellDoubleClick
        NovoRegisto = False
        PADados.Visible = False
        ' Hiding CmdGravar while the panel is open keeps the form from being saved with an edit
        ' pending.
        If Not DGDias.CurrentRow Is Nothing AndAlso e.RowIndex <> -1 Then
            If DGDias.Columns(e.ColumnIndex).Name <> dgtApagar.Name Then
                Me.Cursor = Cursors.WaitCursor
                Dim Registo As DTOMunicipioHorasExtra = CType(DGDias.Rows(e.RowIndex).Tag, DTOMunicipioHorasExtra)
                txtData.Text = Registo._Data.ToShortDateString
                txtHoras.Text = Registo._Horas
                PADados.Visible = True
                CmdGravar.Visible = False
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        NovoRegisto = True
        txtData.Text = ""
        txtHoras.Text = "0"
        PADados.Visible = True
        CmdGravar.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdActualizar_Click(sender As System.Object, e As System.EventArgs) Handles cmdActualizar.Click
        Dim NumHoras As Double = 0
        If Not IsDate(txtData.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Data")
            txtData.Focus()
            Exit Sub
        Else
            ' Hours that are not numeric become 0, so "abc" is stored as 0 hours.
            If IsNumeric(txtHoras.Text) Then NumHoras = CDbl(txtHoras.Text)
        End If
        Me.Cursor = Cursors.WaitCursor

        If NovoRegisto Then
            Me.DTOHoras.Add(New DTOMunicipioHorasExtra(0, 0, 0, Utils.CDateMinha(txtData.Text), NumHoras))
        Else
            ' Edit mode changes the current row's entry in place.
            Dim Registo As DTOMunicipioHorasExtra = CType(DGDias.CurrentRow.Tag, DTOMunicipioHorasExtra)
            Registo._Data = Utils.CDateMinha(txtData.Text)
            Registo._Horas = NumHoras
        End If

        ' Rebuilding refreshes the row tags and the total from the updated list.
        PreencheTabela
        CmdGravar.Visible = True
        PADados.Visible = False
        PintaBotaoValidar(True)
        Me.Cursor = Cursors.Default
    End Sub
#End Region
End Class
