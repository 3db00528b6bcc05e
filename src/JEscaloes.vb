Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''' Changes a step of the staff member's pay position (DadosIrsPosicaoRemuneratoria): the user picks a step of the
''' category's pay table, or, for a contract (PopulateForm's Contratado), types the index and pay by hand.
''' </summary>
Public Class JEscaloes
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised after the form closes. It carries the new step, always True for GravouDados, and the
    ''' category whose table was read.
    ''' </summary>
    Public Event EscalaoEditado(Escalao As DTOEscaloesPessoal, GravouDados As Boolean, IDCategoria As Integer)

    ''' <summary>The step being changed; its key and dates are kept.</summary>
    Public Property Escaloes As DTOEscaloesPessoal
    ''' <summary>
    ''' Must be set before PopulateForm, which reads this category's pay table. It is also passed
    ''' back unchanged through EscalaoEditado.
    ''' </summary>
    Public _ID_Categoria As Integer
    Public _Docente As Boolean

    Friend WithEvents lblCategoria As New Label With {.AutoSize = True}
    Friend WithEvents DGEscaloes As New DataGridView
    Friend WithEvents txtIndice As New TextBox
    Friend WithEvents txtVencimento As New TextBox
    Friend WithEvents btGravar As New Button With {.Text = "Gravar"}

    Private ReadOnly ServicoPessoal As New PessoalService
    ''' <summary>
    ''' Set by PopulateForm. btGravar_Click uses it to decide whether typed index and pay may
    ''' override or replace the picked row.
    ''' </summary>
    Private _Contratado As Boolean

    Public Sub New()
        Text = "Escalão / Índice"
        ClientSize = New System.Drawing.Size(420, 300)
        lblCategoria.Location = New System.Drawing.Point(8, 8)
        DGEscaloes.Location = New System.Drawing.Point(8, 30)
        DGEscaloes.Size = New System.Drawing.Size(404, 200)
        DGEscaloes.ReadOnly = True
        DGEscaloes.AllowUserToAddRows = False
        DGEscaloes.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        txtIndice.Location = New System.Drawing.Point(8, 238)
        txtVencimento.Location = New System.Drawing.Point(120, 238)
        btGravar.Location = New System.Drawing.Point(337, 266)
        Controls.AddRange(New System.Windows.Forms.Control() {lblCategoria, DGEscaloes, txtIndice, txtVencimento, btGravar})
    End Sub

    ''' <summary>Shows the pay table of _ID_Categoria with the current step selected; a contract may type the index and pay.</summary>
    Public Sub PopulateForm(Categoria As String, Contratado As Boolean)
        _Contratado = Contratado
        lblCategoria.Text = Categoria
        DGEscaloes.Columns.Clear()
        DGEscaloes.Columns.Add("Escalao", "Escalão")
        DGEscaloes.Columns.Add("Indice", "Índice")
        DGEscaloes.Columns.Add("Vencimento", "Vencimento")
        DGEscaloes.Columns.Add("Anos", "Anos")
        DGEscaloes.Rows.Clear()
        ' Each row keeps its table entry in Tag, so saving can copy it. The row whose FK_Escalao
        ' equals the edited step's becomes current. When nothing matches, this loop leaves the
        ' current row as it is.
        For Each e In ServicoPessoal.DaTabelaEscaloes(_ID_Categoria)
            Dim i = DGEscaloes.Rows.Add(e.Escalao, e.Indice, e.Vencimento, e.Anos)
            DGEscaloes.Rows(i).Tag = e
            If Escaloes IsNot Nothing AndAlso e.FK_Escalao = Escaloes.FK_Escalao Then DGEscaloes.CurrentCell = DGEscaloes.Rows(i).Cells(0)
        Next
        ' The typed boxes appear only for a contract, but they are filled from Escaloes in every
        ' case.
        txtIndice.Visible = Contratado
        txtVencimento.Visible = Contratado
        If Escaloes IsNot Nothing Then
            txtIndice.Text = CStr(Escaloes.Indice)
            txtVencimento.Text = CStr(Escaloes.Vencimento)
        End If
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim novo As DTOEscaloesPessoal
        ' The picked row wins unless this is a contract whose typed index is numeric and differs
        ' from that row's index. For example, a contract that picks a row with index 245 but types
        ' 250 falls through to the typed branch.
        If DGEscaloes.CurrentRow IsNot Nothing AndAlso DGEscaloes.CurrentRow.Tag IsNot Nothing AndAlso
           Not (_Contratado AndAlso IsNumeric(txtIndice.Text) AndAlso CInt(txtIndice.Text) <> CType(DGEscaloes.CurrentRow.Tag, DTOEscaloesPessoal).Indice) Then
            Dim t = CType(DGEscaloes.CurrentRow.Tag, DTOEscaloesPessoal)
            ' Keeps the key, change dates and pay position of Escaloes, which must already be set.
            ' Takes the step, years, index and pay from the picked table entry.
            novo = New DTOEscaloesPessoal(Escaloes.PK_PessoalEscalao, t.FK_Escalao, t.Escalao, t.Anos, t.Indice, t.Vencimento,
                                          Escaloes.DataAlteracao, Escaloes.DataMudanca, Escaloes.Posicao_Remuneratoria)
        ElseIf _Contratado AndAlso IsNumeric(txtIndice.Text) AndAlso IsNumeric(txtVencimento.Text) Then
            ' Typed values are saved with FK_Escalao 0, meaning no table step. The step number and
            ' years stay those of Escaloes.
            novo = New DTOEscaloesPessoal(Escaloes.PK_PessoalEscalao, 0, Escaloes.Escalao, Escaloes.Anos, CInt(txtIndice.Text), CDbl(txtVencimento.Text),
                                          Escaloes.DataAlteracao, Escaloes.DataMudanca, Escaloes.Posicao_Remuneratoria)
        Else
            ' Reached with no row picked, or for a contract without a numeric index and pay. The
            ' form stays open and no event fires.
            Utils.MostraMessageBox("Escalão", "Escolha o escalão" & If(_Contratado, " ou indique o índice e o vencimento.", "."))
            Exit Sub
        End If
        Close()
        ' The form is already closed when handlers receive the new step.
        RaiseEvent EscalaoEditado(novo, True, _ID_Categoria)
    End Sub

End Class
