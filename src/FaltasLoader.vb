' Lists the absence types configured for the school, checks descriptions and letter codes for
' duplicates, and creates or updates one absence type with its service-time discount settings.
' Reads go through ComboBoxService and FaltasService. Save first writes the type through the
' data-layer Falta object. It then stores the discount flags through the service, keyed by the
' type's primary key.
Imports InovarServices

Public Class FaltasLoader
    Private ServicoComboBox As New GLOBAL_.ComboBoxService
    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService

    Public Function LoadFrom() As List(Of Falta)
        LoadFrom = New List(Of Falta)
        ' The list comes from the combo-box service, called with False and the school's
        ' EscolaMultiMoeda setting. Each entry becomes a Falta carrying its key, ME code, letter,
        ' description and service-time discount value.
        For Each Letr_AUX In ServicoComboBox.DaListaFaltas_ParaConfiguracao(False, UserHelper.EscolaMultiMoeda)
            LoadFrom.Add(
                New Falta _
                    With {
                    .idFalta = Letr_AUX.PK_Falta _
                    , .codME = Letr_AUX.Cod_ME _
                    , .CodigoFalta = Letr_AUX.Letra _
                    , .TipoFalta = Letr_AUX.Descricao _
                    , .DescontoTempoServ = Letr_AUX.Desconto_TempoServ}
            )
        Next
    End Function

    ''' <summary>
    ''' Returns the service's answer for the given ID and description; the next check does the same
    ''' for the letter code.
    ''' </summary>
    Public Function VerificaJaExisteTipoFalta(ByVal IDFalta As Integer, ByVal Falta As String) As Boolean
        Return ServicoFaltas.VerificaJaExisteDescricaoFalta(IDFalta, Falta)
    End Function

    Public Function VerificaJaExisteCodigoFalta(ByVal IDFalta As Integer, ByVal Codigo As String) As Boolean
        Return ServicoFaltas.VerificaJaExisteLetraFalta(IDFalta, Codigo)
    End Function

    Public Function DaUltimoCodigoFalta() As Integer
        Return ServicoFaltas.DaUltimoCodigoFalta
    End Function

    Public Sub Save(ByVal IDfalta As Integer, ByVal CodME As Integer, ByVal Codigo As String, ByVal Descricao As String,
                    ByVal Antig30Mais As Boolean, ByVal AntigTotal As Boolean,
                    ByVal Prog30Mais As Boolean, ByVal ProgTotal As Boolean,
                    ByVal Conc30Mais As Boolean, ByVal ConcTotal As Boolean, ByVal AposTotal As Boolean,
                    ByVal LogUtilizadorIP As String)
        ' Constructing with IDfalta loads that type. When IsNew is set, only then are the default
        ' colour, article, working-days and Antigas values applied, so edits keep their stored
        ' ones.
        Dim Falta As New InovarDal.DALPESSOAL.Falta(IDfalta)
        Falta.Letra = Codigo
        Falta.Descr = Descricao

        If Falta.IsNew Then
            Falta.Cor = "0"
            Falta.Artigo = 0
            Falta.DiasUteis = True
            Falta.Antigas = False
        End If
        Falta.CodME = CodME
        ' The type is saved before Pk_Falta is read, so the discount row below is looked up and
        ' written with the key of the stored type.
        Falta.Save

        'Grava na tabela Faltas_Desconta_TempoServico
        Dim IDFaltaDescontoTempoServ = 0
        ' The discount row is found by Fk_Falta. If one exists, its key goes into the DTO;
        ' otherwise 0 does, and the flags are passed to the service with the log string.
        Dim auxFaltaDescontoTempoServico As New InovarDal.DALPESSOAL.FaltasDescontaTempoServico(InovarDal.DALPESSOAL.FaltasDescontaTempoServico.Columns.Fk_Falta, Falta.Pk_Falta)
        If Not auxFaltaDescontoTempoServico.IsNew Then
            IDFaltaDescontoTempoServ = auxFaltaDescontoTempoServico.Pk_FaltaDescontaTempoServico
        End If
        Dim FaltaDescontoTempoServCriar As New DALDTOs.DTOFaltaDescontoTempoServ(IDFaltaDescontoTempoServ, Falta.Pk_Falta,
                                                          Antig30Mais, AntigTotal,
                                                           Prog30Mais, ProgTotal,
                                                           Conc30Mais, ConcTotal, AposTotal)
        ServicoFaltas.GravaFaltaDescontoTempoServico(FaltaDescontoTempoServCriar, LogUtilizadorIP)
    End Sub

End Class
