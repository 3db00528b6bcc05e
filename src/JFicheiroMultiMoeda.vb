''' <summary>
''' Dialog for choosing which bank file to produce, in euros or in the school's second currency.
''' PopulateForm sets the captions and tooltips of the second-currency options from
''' UserHelper.EscolaMultiMoedaSiglaMoeda. When an option is ticked, its handler unticks the other
''' options it lists, so ticking one clears those. BtGravar_Click refuses to continue when none of
''' its listed options is ticked. Otherwise it closes the form and passes every checkbox state to
''' GerarFicheiroBanco subscribers in a single call.
''' </summary>
Public Class JFicheiroMultiMoeda

    ''' <summary>
    ''' Captions are set at run time rather than fixed, so they show whatever currency code the
    ''' UserHelper property holds when this runs. The wait cursor is restored at the end.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        chkFicheiroMT.Text = ("Criar Ficheiro  (SEPA) Moeda " + UserHelper.EscolaMultiMoedaSiglaMoeda) & ""
        ToolTip1.SetToolTip(chkFicheiroMT, "Criar Ficheiro (SEPA) Moeda " + UserHelper.EscolaMultiMoedaSiglaMoeda & "")

        chkBCIMT.Text = "Criar Ficheiro BCI - " + UserHelper.EscolaMultiMoedaSiglaMoeda & ""
        ToolTip1.SetToolTip(chkBCIMT, "Criar Ficheiro BCI - " + UserHelper.EscolaMultiMoedaSiglaMoeda & "")

        chkBIMMT.Text = "Criar Ficheiro BIM - " + UserHelper.EscolaMultiMoedaSiglaMoeda & ""
        ToolTip1.SetToolTip(chkBIMMT, "Criar Ficheiro BIM - " + UserHelper.EscolaMultiMoedaSiglaMoeda & "")

        chkBIM_I_MT.Text = "Criar Ficheiro BIM_I - " + UserHelper.EscolaMultiMoedaSiglaMoeda & ""
        ToolTip1.SetToolTip(chkBIM_I_MT, "Criar Ficheiro BIM_I - " + UserHelper.EscolaMultiMoedaSiglaMoeda & "")

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        ' When none of these eight options is ticked, a message is shown and the method exits. The
        ' form stays open and the event is not raised.
        If chkFicheiroEuro.Checked = False AndAlso chkSepaExcel.Checked = False AndAlso chkBCIEuro.Checked = False AndAlso chkBCIMT.Checked = False AndAlso chkBIMEuro.Checked = False AndAlso chkBIMMT.Checked = False AndAlso chkBIM_I_EUR.Checked = False AndAlso chkBIM_I_MT.Checked = False Then
            Utils.MostraMessageBox("Validação", "Não indicou o Tipo de Ficheiro")
            Exit Sub
        End If
        Me.Close()
        Me.Dispose()

        ' Arguments follow the delegate's parameter order, one flag per checkbox. Subscribers find
        ' the chosen file type by which flag is True.
        RaiseEvent GerarFicheiroBanco(chkFicheiroEuro.Checked, chkFicheiroMT.Checked, chkSepaExcel.Checked, chkBCIEuro.Checked, chkBCIMT.Checked, chkBIMEuro.Checked, chkBIMMT.Checked, chkBIM_I_EUR.Checked, chkBIM_I_MT.Checked)
    End Sub

    Private Sub chkBCIEuro_CheckedChanged(sender As Object, e As EventArgs) Handles chkBCIEuro.CheckedChanged
        ' Only the ticking direction acts. Each box cleared here re-enters its own handler with
        ' Checked False, which does nothing, so the cascade stops after one level. chkFicheiroMT
        ' is not among the boxes cleared.
        If chkBCIEuro.Checked = True Then
            chkBCIMT.Checked = False
            chkSepaExcel.Checked = False
            chkFicheiroEuro.Checked = False
            chkBIMEuro.Checked = False
            chkBIMMT.Checked = False
            chkBIM_I_EUR.Checked = False
            chkBIM_I_MT.Checked = False
        End If
    End Sub

    Private Sub chkBCIMT_CheckedChanged(sender As Object, e As EventArgs) Handles chkBCIMT.CheckedChanged
        If chkBCIMT.Checked = True Then
            chkBCIEuro.Checked = False
            chkSepaExcel.Checked = False
            chkFicheiroEuro.Checked = False
            chkBIMEuro.Checked = False
            chkBIMMT.Checked = False
            chkBIM_I_EUR.Checked = False
            chkBIM_I_MT.Checked = False
        End If
    End Sub

    Private Sub chkFicheiroEuro_CheckedChanged(sender As Object, e As EventArgs) Handles chkFicheiroEuro.CheckedChanged
        If chkFicheiroEuro.Checked = True Then
            chkBCIEuro.Checked = False
            chkSepaExcel.Checked = False
            chkBCIMT.Checked = False
            chkBIMEuro.Checked = False
            chkBIMMT.Checked = False
            chkBIM_I_EUR.Checked = False
            chkBIM_I_MT.Checked = False
        End If
    End Sub

    Private Sub chkSepaExcel_CheckedChanged(sender As Object, e As EventArgs) Handles chkSepaExcel.CheckedChanged
        If chkSepaExcel.Checked = True Then
            chkBCIEuro.Checked = False
            chkBCIMT.Checked = False
            chkFicheiroEuro.Checked = False
            chkBIMEuro.Checked = False
            chkBIMMT.Checked = False
            chkBIM_I_EUR.Checked = False
            chkBIM_I_MT.Checked = False
        End If
    End Sub

    Private Sub chkBIMEuro_CheckedChanged(sender As Object, e As EventArgs) Handles chkBIMEuro.CheckedChanged
        If chkBIMEuro.Checked = True Then
            chkBCIEuro.Checked = False
            chkSepaExcel.Checked = False
            chkFicheiroEuro.Checked = False
            chkBCIMT.Checked = False
            chkBIMMT.Checked = False
            chkBIM_I_EUR.Checked = False
            chkBIM_I_MT.Checked = False
        End If
    End Sub

    Private Sub chkBIMMT_CheckedChanged(sender As Object, e As EventArgs) Handles chkBIMMT.CheckedChanged
        If chkBIMMT.Checked = True Then
            chkBCIEuro.Checked = False
            chkSepaExcel.Checked = False
            chkFicheiroEuro.Checked = False
            chkBCIMT.Checked = False
            chkBIMEuro.Checked = False
            chkBIM_I_EUR.Checked = False
            chkBIM_I_MT.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as chkBCIEuro_CheckedChanged. The list clears every option except this one and
    ''' chkFicheiroMT.
    ''' </summary>
    Private Sub chkBIM_I_EUR_CheckedChanged(sender As Object, e As EventArgs) Handles chkBIM_I_EUR.CheckedChanged
        If chkBIM_I_EUR.Checked = True Then
            chkBCIEuro.Checked = False
            chkSepaExcel.Checked = False
            chkFicheiroEuro.Checked = False
            chkBCIMT.Checked = False
            chkBIMEuro.Checked = False
            chkBIMMT.Checked = False
            chkBIM_I_MT.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Wired to CheckStateChanged rather than CheckedChanged, but the body still tests Checked and
    ''' clears the same kind of list as the other handlers.
    ''' </summary>
    Private Sub chkBIM_I_MT_CheckStateChanged(sender As Object, e As EventArgs) Handles chkBIM_I_MT.CheckStateChanged
        If chkBIM_I_MT.Checked = True Then
            chkBCIEuro.Checked = False
            chkSepaExcel.Checked = False
            chkFicheiroEuro.Checked = False
            chkBCIMT.Checked = False
            chkBIMEuro.Checked = False
            chkBIMMT.Checked = False
            chkBIM_I_EUR.Checked = False
        End If
    End Sub

#Region "Delegates"
    ''' <summary>
    ''' Parameter order must match the RaiseEvent call in BtGravar_Click. A new option has to be
    ''' added in the same position in both places.
    ''' </summary>
    Public Delegate Sub GerarFicheiroBancoEventHandler(FichEuro As Boolean, FichMT As Boolean, FicheiroSEPAExcel As Boolean, FicheiroBCIEuro As Boolean, FicheiroBCIMT As Boolean, FichBIMEuro As Boolean, FichBIMMT As Boolean, FichBIM_I_Euro As Boolean, FichBIM_I_MT As Boolean)
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised at most once per click of BtGravar, after the form has been closed. Subscribers
    ''' receive the states of all nine checkboxes, including chkFicheiroMT.
    ''' </summary>
    Public Event GerarFicheiroBanco As GerarFicheiroBancoEventHandler
#End Region

End Class
