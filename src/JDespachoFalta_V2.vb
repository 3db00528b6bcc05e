' Builds the dispatch window in flControlos from three panels that share one DTO: the teacher or
' non-teacher communication control, the manager analysis panel and DespachoFalta_V2. Before
' building them, the DTO may be filled from a recorded staff absence. Only the communication and
' dispatch panels are wired to FechaJanela, so a save in either closes the window, while the
' analysis panel raises nothing here.
Imports InovarMais.Core.Web

Public Class JDespachoFalta_V2
    Inherits FormBase

    Public Event GravouDados()

    Public Sub PopulateForm(Docente As Boolean, PKComunicacaoFalta As Integer, DTOComunicao As InovarServices.DALDTOs.DTOComunicacaoFaltas, PKPessoal As Integer, FKPessoalGestor As Integer, AnoLetivo_Civil As Integer, Bloqueia As Boolean, FKRegistoFaltaFuncionario As Integer)

        Dim bRegistouFalta As Boolean = False
        ' Runs only for users of the teacher or non-teacher staff program, and only when no
        ' communication exists yet but an absence record does. For example, PK 0 with FK 15 fills
        ' the DTO from record 15, while PK 7 skips this step.
        If (UserHelper.TipoUtilizadorProgramaProfessor Or UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente) AndAlso PKComunicacaoFalta = 0 AndAlso FKRegistoFaltaFuncionario > 0 Then

            Dim oFaltasService As New InovarServices.Pessoal.FaltasServiceNew
            ' The same DTO instance is then passed to all three panels below, so they all see the
            ' state this call leaves on it.
            oFaltasService.SetComunicacaoFaltaPeloRegistoFalta(DTOComunicao, FKRegistoFaltaFuncionario)
            bRegistouFalta = True

        End If

        If Docente Then

            Dim oControl As New ComunicacaoDocente_V2
            oControl.SetBackColor(System.Drawing.Color.FromArgb(224, 224, 224))
            AddHandler oControl.GravouDados, AddressOf FechaJanela
            oControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            oControl.Margin = New Gizmox.WebGUI.Forms.Padding(1)
            ' bRegistouFalta and FKRegistoFaltaFuncionario fill the last two arguments, which the
            ' other windows always set to False and 0.
            oControl.PopulateForm(PKComunicacaoFalta, DTOComunicao, PKPessoal, FKPessoalGestor, "", AnoLetivo_Civil, True, bRegistouFalta, FKRegistoFaltaFuncionario)
            flControlos.Controls.Add(oControl)

        Else

            Dim oControl As New ComunicacaoNDocente_V2
            oControl.SetBackColor(System.Drawing.Color.FromArgb(224, 224, 224))
            AddHandler oControl.GravouDados, AddressOf FechaJanela
            oControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            oControl.Margin = New Gizmox.WebGUI.Forms.Padding(1)
            oControl.PopulateForm(PKComunicacaoFalta, DTOComunicao, PKPessoal, FKPessoalGestor, "", AnoLetivo_Civil, True, bRegistouFalta, FKRegistoFaltaFuncionario)
            flControlos.Controls.Add(oControl)

        End If

        Dim oGestor As New AnaliseFaltaGestor
        oGestor.SetBackColor(System.Drawing.Color.FromArgb(214, 214, 214))
        oGestor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        oGestor.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        ' The fixed height sizes the analysis panel inside the flow layout. Its last argument is
        ' always True and it has no GravouDados handler, unlike in JAnaliseFaltaGestor.
        oGestor.Height = 239
        oGestor.PopulateForm(DTOComunicao, PKPessoal, Docente, AnoLetivo_Civil, True)
        flControlos.Controls.Add(oGestor)

        Dim oChefia As New DespachoFalta_V2
        AddHandler oChefia.GravouDados, AddressOf FechaJanela
        ' Only the dispatch panel receives the caller's Bloqueia.
        oChefia.PopulateForm(DTOComunicao, PKPessoal, FKPessoalGestor, Docente, AnoLetivo_Civil, Bloqueia)
        flControlos.Controls.Add(oChefia)

    End Sub

    Private Sub FechaJanela()
        RaiseEvent GravouDados()
        Me.Close()
        Me.Dispose()
    End Sub

End Class
