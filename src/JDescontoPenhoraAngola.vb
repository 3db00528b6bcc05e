Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

''' <summary>A garnishment at a Portuguese school abroad: as JDescontoPenhora, and whether it is discounted in the school's other currency, and how much.</summary>
Public Class JDescontoPenhoraAngola
    Inherits JDescontoPenhora

    ''' <summary>
    ''' Ticked, the garnishment is also discounted in the school's other currency. The constructor
    ''' puts that currency's code in the caption. The row sits at y 152, under the inherited fields.
    ''' </summary>
    Friend WithEvents chkMultiMoeda As New CheckBox With {.AutoSize = True, .Location = New System.Drawing.Point(8, 152)}
    ''' <summary>
    ''' Stays disabled until chkMultiMoeda is ticked. chkMultiMoeda_CheckedChanged keeps the two in
    ''' step.
    ''' </summary>
    Friend WithEvents txtValorMultiMoeda As New TextBoxComVirgula With {.Location = New System.Drawing.Point(200, 150), .Width = 100, .Enabled = False}

    Public Sub New()
        MyBase.New()
        ' Taller client area so the extra row fits. The Gravar button moves down to 180, beneath
        ' it.
        ClientSize = New System.Drawing.Size(420, 210)
        btGravar.Top = 180
        chkMultiMoeda.Text = "Desconta em " & UserHelper.EscolaMultiMoedaSiglaMoeda
        Controls.AddRange(New System.Windows.Forms.Control() {chkMultiMoeda, txtValorMultiMoeda})
    End Sub

    ''' <summary>
    ''' This is Shadows, not Overrides. A caller holding the form as JDescontoPenhora runs only the
    ''' base version, and the multi-currency fields stay unfilled. Setting Checked here fires
    ''' CheckedChanged when the value differs, which enables the value box.
    ''' </summary>
    Public Shadows Sub PopulateForm(IDFuncionario As Integer, Desconto As DTOPessoalDescontos, Editar As Boolean)
        MyBase.PopulateForm(IDFuncionario, Desconto, Editar)
        chkMultiMoeda.Checked = Desconto._RecebeMultiMoeda
        txtValorMultiMoeda.Text = CStr(Desconto._ValorMultiMoeda)
    End Sub

    Private Sub chkMultiMoeda_CheckedChanged(sender As Object, e As EventArgs) Handles chkMultiMoeda.CheckedChanged
        txtValorMultiMoeda.Enabled = chkMultiMoeda.Checked
    End Sub

    ''' <summary>
    ''' Fills the multi-currency part of d and returns False when the value is rejected. Unticked:
    ''' the value is cleared to 0 and the check passes. Ticked: text that IsNumeric refuses,
    ''' including an empty box, shows a message and fails.
    ''' </summary>
    Protected Overrides Function Completa(d As DTOPessoalDescontos) As Boolean
        d._RecebeMultiMoeda = chkMultiMoeda.Checked
        d._ValorMultiMoeda = 0
        If Not chkMultiMoeda.Checked Then Return True
        If Not IsNumeric(txtValorMultiMoeda.Text) Then
            Utils.MostraMessageBox("Penhora", "Valor em " & UserHelper.EscolaMultiMoedaSiglaMoeda & " inválido.")
            Return False
        End If
        d._ValorMultiMoeda = CDbl(txtValorMultiMoeda.Text)
        Return True
    End Function

End Class
