' Shows a grid of log entries for one record, comparing earlier and current allowances, deductions
' and amount to receive for each entry. The caller sets the five key properties (record, person,
' year, month, funding source) and then calls PopulateForm. PopulateForm runs PreencheTabela,
' which queries the service with those keys and rebuilds the grid. Nothing is fetched until
' PopulateForm runs.
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

Public Class JVencimentosLog
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' One service instance is created with the form and reused for every fetch.
    ''' </summary>
    Dim ServicoUtilVenc As New UtilVencimentosService

    ''' <summary>
    ''' These backing fields for the key properties stay 0 until the caller sets them.
    ''' </summary>
    Dim FK_Vencimento, PK_Pessoal As Integer
    Dim _AnoVenc, _MesVenc, _FonteFinanciamento As Integer

#Region "Variáveis Públicas"

    ''' <summary>
    ''' The key properties are hidden from the designer's property grid, so they are set only in
    ''' code before PopulateForm is called.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property FKVencimento() As Integer
        Get
            Return FK_Vencimento
        End Get
        Set(value As Integer)
            FK_Vencimento = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property PKPessoal() As Integer
        Get
            Return PK_Pessoal
        End Get
        Set(value As Integer)
            PK_Pessoal = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property AnoVenc() As Integer
        Get
            Return _AnoVenc
        End Get
        Set(value As Integer)
            _AnoVenc = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property MesVenc() As Integer
        Get
            Return _MesVenc
        End Get
        Set(value As Integer)
            _MesVenc = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property FonteFinanciamento() As Integer
        Get
            Return _FonteFinanciamento
        End Get
        Set(value As Integer)
            _FonteFinanciamento = value
        End Set
    End Property

#End Region

#Region "Métodos Privados"

    Private Sub PreencheTabela()

        Me.Cursor = Cursors.WaitCursor

        ' Clearing first makes each call replace the grid's rows instead of adding to them.
        DGLog.Clear()

        Dim ListaRegistosLog As List(Of DTOVencimentoLog) = ServicoUtilVenc.DaListaVencimentosLOG(FKVencimento, PKPessoal, AnoVenc, MesVenc, FonteFinanciamento)

        For Each RegistLog In ListaRegistosLog

            ' Each amount starts as "--" and is replaced by its text form only when the log value
            ' differs from Nothing. A side with no data, such as an entry with no earlier record,
            ' therefore shows dashes.
            Dim AbonosAnterior As String = "--"
            Dim DescontosAnterior As String = "--"
            Dim ReceberAnterior As String = "--"
            Dim AbonosActual As String = "--"
            Dim DescontosActual As String = "--"
            Dim ReceberActual As String = "--"


            '                          ANTERIOR                                    ACTUAL 
            '----------------------------------------------------   ------------------------------------------
            ' _____________Base________ABONOS____DESCONTOS___A RECEBER       ABONO      DESCONTOS A RECEBER
            '	< Sem registo anterior >       					           1.100,00€    150,00€	   950,00€
            ' 2014          1.100,00€    1.100,00€	150,00€	    950,00€     1.100,00€	  150,00€	 950,00€

            If RegistLog.Venc_BaseAnterior <> Nothing Then
                Dim _BaseAnterior As String = CStr(RegistLog.Venc_BaseAnterior)
            End If

            If RegistLog.Abonos_Anterior <> Nothing Then
                AbonosAnterior = CStr(RegistLog.Abonos_Anterior)
            End If

            If RegistLog.Descontos_Anterior <> Nothing Then
                DescontosAnterior = CStr(RegistLog.Descontos_Anterior)
            End If

            If RegistLog.Receber_Anterior <> Nothing Then
                ReceberAnterior = CStr(RegistLog.Receber_Anterior)
            End If

            If RegistLog.Venc_BaseActual <> Nothing Then
                Dim _BaseActual As String = CStr(RegistLog.Venc_BaseActual)
            End If

            If RegistLog.Abonos_Actual <> Nothing Then
                AbonosActual = CStr(RegistLog.Abonos_Actual)
            End If

            If RegistLog.Descontos_Actual <> Nothing Then
                DescontosActual = CStr(RegistLog.Descontos_Actual)
            End If

            If RegistLog.Receber_Actual <> Nothing Then
                ReceberActual = CStr(RegistLog.Receber_Actual)
            End If

            Dim Tipo_Log As String = RegistLog.Tipo_Log

            ' A flagged entry gets " (i)" after its type and makes the info label visible. Once
            ' any entry in the list sets it, the label stays shown.
            If RegistLog._GravouSemRecalcDescontos Then

                lblInfo.Visible = True

                Tipo_Log = Tipo_Log & " (i)"

            End If


            ' The arguments are positional: type, date, three earlier amounts, three current
            ' amounts, IP address and user name. They must stay in the same order as the grid's
            ' columns.
            DGLog.Rows.Add(Tipo_Log, RegistLog.Data_Log, AbonosAnterior, DescontosAnterior, ReceberAnterior,
                                                AbonosActual, DescontosActual, ReceberActual, RegistLog.Endereco_IP, RegistLog.Nome_Utilizador)

        Next

        ' The cursor is also restored here, so it ends up normal even when this method is called
        ' without PopulateForm.
        Me.Cursor = Cursors.Default

    End Sub

#End Region


#Region "Métodos Públicos"

    Public Sub PopulateForm()

        ' The wait cursor covers the fetch. The inner method has already restored it before
        ' control returns here.
        Me.Cursor = Cursors.WaitCursor

        PreencheTabela()

        Me.Cursor = Cursors.Default

    End Sub

#End Region


End Class
