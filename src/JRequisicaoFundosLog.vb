''' <summary>
''' Displays the log of a funding request for a given year, month and funding source. PopulateForm
''' stores these keys in the fields and then calls PreencheTabela, which clears DGLog and refills it
''' from the service's log list.
''' </summary>
Public Class JRequisicaoFundosLog : Inherits InovarMais.Core.Web.FormBase

    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosNew
    Private _AnoVenc As Integer
    Private _MesVenc As Integer
    Private _FonteFinanciamento As Integer


    Private Sub PreencheTabela()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Me.DGLog.Clear()
        Dim _lsta As List(Of InovarServices.DALDTOs.DTOVencimentoLog) = ServicoUtilVenc.GetRequisicaoFundosLOG(_AnoVenc, _MesVenc, _FonteFinanciamento)

        For Each log As InovarServices.DALDTOs.DTOVencimentoLog In _lsta
            ' Rows whose upper-cased user name begins with "I9_" are hidden unless
            ' TipoUtilizadorProgramaInovar is True.
            If Not UCase(log.Nome_Utilizador).StartsWith("I9_") OrElse UserHelper.TipoUtilizadorProgramaInovar = True Then
                DGLog.Rows.Add(log.Tipo_Log, log.Data_Log, log.Endereco_IP, log.Nome_Utilizador)
            End If
        Next
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal FF As Integer)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' These fields must be set before PreencheTabela runs, because it reads them as the query
        ' keys.
        _AnoVenc = Ano
        _MesVenc = Mes
        _FonteFinanciamento = FF

        PreencheTabela()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

End Class
