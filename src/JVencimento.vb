' Loads an employee's pay record into the embedded tab control, either by building its inputs here
' or from a record the caller already computed. The first path sets the employee, record and
' teaching flag on the tab, may take year and month from the stored record, then loads that
' period's weekly schedule before the tab populates itself.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

Public Class JVencimento
    Inherits FormBase

    Dim sPessoal As New PessoalService
    Dim sTempoServ As New TempoServicoService


    Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call(s).


    End Sub

    Public Sub PopulateForm(ByVal fkPessoal As Integer, ByVal Processo As Integer, ByVal NomeFunc As String, _
                            ByVal Docente As Boolean, ByVal Ano As Integer, ByVal Mes As Integer, ByVal FKVencimento As Integer, ByVal VerificaAnoMes As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Me.Text = "VENCIMENTO (" & Processo & " » " & NomeFunc & ")"

        TabVencimento1.PreencheComboAnos()

        TabVencimento1.FK_Pessoal = fkPessoal
        TabVencimento1._FKVencimentoJaGravado = FKVencimento
        TabVencimento1.PessoalDocente = Docente

        ' The stored period is used only when requested and a record exists; a zero component
        ' keeps the caller's value, so a result of (year, 0) replaces only Ano.
        If VerificaAnoMes = True AndAlso FKVencimento > 0 Then
            Dim um As New UtilVencimentosNew
            Dim tpl = um.GetAnoMesVencimento(FKVencimento)

            If tpl.Item1 <> 0 Then
                Ano = tpl.Item1
            End If

            If tpl.Item2 <> 0 Then
                Mes = tpl.Item2
            End If
        End If
        ' The schedule is fetched after any override, so it matches the period the tab shows.
        Dim dtoTempoServ = sTempoServ.DaHorarioSemanalCompleto(fkPessoal, Docente, Ano, Mes, "")

        ' This only ever clears TemVinculoNormal; otherwise the tab keeps its current value.
        If sPessoal.checkPrecisaRegBioParaVencimento(fkPessoal) = False Then
            TabVencimento1.TemVinculoNormal = False
        End If

        TabVencimento1.HorarioRegBioFF111 = dtoTempoServ.Horario_FF111
        TabVencimento1.HorarioRegBioFF242 = dtoTempoServ.Horario_FF242
        TabVencimento1.HorarioRegBioFF123 = dtoTempoServ.Horario_FF123

        ' This runs last, after every property above is set.
        TabVencimento1.PopulateForm(Ano, Mes)
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateForm(ByVal Processo As Integer, ByVal NomeFunc As String, ByVal Ano As Integer, ByVal Mes As Integer, ByVal FF As Integer, _
                            ByVal DtoVencCalculado As InovarServices.DALDTOs.DTOVencimento)

        Me.Cursor = Cursors.WaitCursor

        Me.Text = "VENCIMENTO (" & Processo & " » " & NomeFunc & ")"
        TabVencimento1.PopulateVencimentoParaConsulta(Ano, Mes, FF, DtoVencCalculado)

        Me.Cursor = Cursors.Default
    End Sub

End Class
