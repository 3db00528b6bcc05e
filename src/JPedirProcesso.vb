' A form for requesting a person's process from another school, identified by NIF and a free text,
' sent through a web API. Pressing Enter in either school field searches for schools in a
' progress-bar task that fills _LResultEscolas. The completion callback then either takes the
' single result or opens a chooser, and the chosen school is stored in _DtoEscolaEnvio. btOk
' validates the input, stores a snapshot in _PedirProcesso and asks for confirmation before a
' second progress-bar task sends the request. PopulateForm must run first, because it loads the
' user and school values that both tasks read.
Imports Gizmox.WebGUI.Forms
Imports System.Linq
Imports Gizmox.WebGUI.Common
Imports InovarDal
Imports System.IO
Imports Gizmox.WebGUI.Common.Resources
Imports TaskBarEx
Imports Gizmox.WebGUI.Forms.UI
Imports Telerik.Reporting.Expressions
Imports System.Collections

Public Class JPedirProcesso

    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService

    Dim sTransf As New InovarServices.Pessoal.TransferenciaDePessoal

    Dim Inicio As Boolean = True

    ''' <summary>
    ''' Error text passed from a background task to its completion callback; an empty string means
    ''' no error, and it is reset before each run.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""

    Dim _LResultEscolas As New Generic.List(Of InovarServices.Pessoal.TransferenciaDePessoal.DtoEscolaDestino)
    ''' <summary>
    ''' Chosen destination school; ExportaIdentificacoes dereferences its web address, so a school
    ''' must have been chosen before sending.
    ''' </summary>
    Dim _DtoEscolaEnvio As InovarServices.Pessoal.TransferenciaDePessoal.DtoEscolaDestino = Nothing

    Dim _LogUser As String = ""

    Dim PBar As FrmProgressBar

    Dim _CaminhoFicheiroTMP As String = ""
    Dim _LResultEnvio As New Generic.List(Of String)

    ''' <summary>
    ''' Set once a send task completes, and read on closing to decide whether to raise
    ''' PediuProcesso.
    ''' </summary>
    Dim _PediuProcesso As Boolean = False

    Dim _CodMISI As String = ""
    Dim _EscolaMISI As String = ""

    ''' <summary>
    ''' When true, ProcurarEscolas reports API messages even on a successful search.
    ''' </summary>
    Dim _UtilizInovar As Boolean = False

    Dim _ListaP As New Generic.List(Of InovarServices.DALDTOs.DTOListaPessoal)

    Public Event PediuProcesso()

    ''' <summary>
    ''' Holds the NIF and text as they were when the user confirmed, so the background send uses
    ''' those values and not later edits.
    ''' </summary>
    Private Class PedirProcesso
        Public Property NIF As String
        Public Property Texto As String

        Public Sub New(valorNif As String, valorTexto As String)
            Me.NIF = valorNif
            Me.Texto = valorTexto
        End Sub
    End Class

    Dim _PedirProcesso As PedirProcesso

    ''' <summary>
    ''' Caches the user log string, own school code and name, and the user type for later calls,
    ''' then prefills the text with the last request text.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        _LogUser = UserHelper.LogUtilizadorIP
        _CodMISI = UserHelper.EscolaCodigoEscolaMISI
        _EscolaMISI = UserHelper.EscolaNomeEscola
        _UtilizInovar = UserHelper.TipoUtilizadorProgramaInovar

        Me.txtTexto.Text = New InovarServices.Pessoal.TransferenciaDePessoal().GetUltimoTextoPedidosTransferenciasPessoal()

        Inicio = False

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PesquisaEscola()

        ' A search runs only if at least one school field is non-empty; otherwise Enter does
        ' nothing.
        If Me.txtCodigoMISI.Text <> "" OrElse Me.txtEscolaMISI.Text <> "" Then

            pnlFuncionarios.Visible = False

            _ErroBarraProgresso = ""
            _LResultEscolas.Clear()

            ' The progress form is keyed by a prefix plus the user log string.
            PBar = New FrmProgressBar("PESQUISA_ESCOLAS_" & _LogUser, True)
            PBar.SetTitle("Pesquisa de escolas")
            PBar.Terminou(AddressOf TerminouProcuraEscolas)
            Try
                PBar.RunTask(AddressOf ProcurarEscolas)
            Catch ex As Exception
                _ErroBarraProgresso = ex.ToString
            End Try

        End If

    End Sub

    Private Sub ProcurarEscolas()

        ' The range is 1 to 3; steps 2 and 3 are reported around the API call.
        If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, 3)
        If PBar IsNot Nothing Then PBar.ReportProgress(2, "", "A abrir ligação")

        Try

            Dim result As Tuple(Of Boolean, WebAPI.ResultEscolaTransf) = InovarServices.ApiService.GetEscolasParaTransferencia(Trim(txtCodigoMISI.Text), Trim(Me.txtEscolaMISI.Text))
            If PBar IsNot Nothing Then PBar.ReportProgress(3, "", "A procurar escolas")


            ' When Item1 is false, Message holds the error and no schools are added.
            If Not result.Item1 Then
                _ErroBarraProgresso = result.Item2.Message
            Else
                If _UtilizInovar AndAlso Trim(result.Item2.Message) <> "" Then
                    _ErroBarraProgresso = result.Item2.Message
                End If

                For Each sc As WebAPI.ResultEscolaTransf.SchoolData In result.Item2.Data
                    ' Id 0, school code, name and URL; the URL is later used as the address for
                    ' the send.
                    _LResultEscolas.Add(New InovarServices.Pessoal.TransferenciaDePessoal.DtoEscolaDestino(0, sc.CodMISI, sc.SchoolName, sc.URL))
                Next


            End If

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub TerminouProcuraEscolas()

        If _ErroBarraProgresso <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            ' If schools were found despite a message, execution continues so the warning does not
            ' block selection.
            If _LResultEscolas.Count = 0 Then Exit Sub
        End If


        ' Exactly one result is taken directly; any other count, including zero with no error,
        ' opens the chooser with the list.
        If _LResultEscolas.Count = 1 Then
            EncontrouEscolas(_LResultEscolas.Item(0))
        Else
            Dim jEscolasEnvio As New JEscolasEnvio()
            AddHandler jEscolasEnvio.EscolheuEscola, AddressOf EncontrouEscolas
            jEscolasEnvio.PopulateForm(_LResultEscolas)
            jEscolasEnvio.ShowDialog()

        End If

    End Sub

    Private Sub EncontrouEscolas(dto As InovarServices.Pessoal.TransferenciaDePessoal.DtoEscolaDestino)

        ' A school cannot request from itself; the previous selection stays unchanged.
        If dto._CodigoEscolaMISI = UserHelper.EscolaCodigoEscolaMISI Then
            MyMsg.W("Não pode pedir processos para a própria escola")
            Exit Sub
        End If

        _DtoEscolaEnvio = dto
        txtCodigoMISI.Text = _DtoEscolaEnvio._CodigoEscolaMISI
        txtEscolaMISI.Text = _DtoEscolaEnvio._NomeEscolaMISI
        pnlFuncionarios.Visible = True

    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click

        _ErroBarraProgresso = ""
        _LResultEnvio.Clear()

        _CaminhoFicheiroTMP = Utils.GetPhysicalWebPath(Me) & "FICHEIROS_MISI"
        If Not My.Computer.FileSystem.DirectoryExists(_CaminhoFicheiroTMP) Then My.Computer.FileSystem.CreateDirectory(_CaminhoFicheiroTMP)

        ' The check-digit test runs on the integer value, while the prefix and length tests read
        ' the text, so a leading zero lost in conversion is still caught by the length test.
        If Not InovarServices.GLOBAL_.UtilService.ValidaNIF(Utils.CInteger(Me.txtNIF.Text)) Then
            MyMsg.W("NIF inválido.")
            Exit Sub
        End If

        ' A NIF starting with 5 is rejected as not belonging to an individual person.
        If Me.txtNIF.Text.StartsWith("5") Then
            MyMsg.W("NIF inválido (não é um nif de pessoa singular).")
            Exit Sub
        End If

        If Me.txtNIF.Text.Length <> 9 Then
            MyMsg.W("NIF inválido (número de digitos inválido).")
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(Me.txtTexto.Text) Then
            MyMsg.W("Texto inválido.")
            Exit Sub
        End If

        _PedirProcesso = New PedirProcesso(Me.txtNIF.Text, Me.txtTexto.Text)

        ' AbreProgressEnvio runs only if the user answers yes.
        MyMsg.YN("Pedir processo com o NIF " & Me.txtNIF.Text & " à escola " & Me.txtEscolaMISI.Text & "", AddressOf AbreProgressEnvio)

    End Sub

    Private Sub AbreProgressEnvio()

        PBar = New FrmProgressBar("PEDIDO_PROCESSOS_" & _LogUser, True)
        PBar.SetTitle("Pedido de processos")
        PBar.Terminou(AddressOf Exportou)
        Try
            PBar.RunTask(AddressOf ExportaIdentificacoes)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub ExportaIdentificacoes()

        Dim result As New Generic.List(Of String)

        If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, 3)
        If PBar IsNot Nothing Then PBar.ReportProgress(2, "", "A abrir ligação")

        If PBar IsNot Nothing Then PBar.ReportProgress(3, "", "A enviar pedido " & _PedirProcesso.NIF)
        Try


            ' Sends to the chosen school's address with this school's code and name; only a true
            ' Item1 is saved locally as a transfer request.
            Dim resultMatricula As Tuple(Of Boolean, String) = InovarServices.ApiService.PedirProcesso(_DtoEscolaEnvio._EnderecoWebPessoal, _CodMISI, _EscolaMISI, _PedirProcesso.NIF, _PedirProcesso.Texto)

            If resultMatricula.Item1 Then

                sTransf.SavePedidoTransferenciaProcesso(True, _DtoEscolaEnvio._CodigoEscolaMISI, _DtoEscolaEnvio._NomeEscolaMISI, _PedirProcesso.NIF, _PedirProcesso.Texto, _LogUser)
            End If

            ' Whether the call succeeds or throws, the result gets two lines, the NIF marker and
            ' then the API message or the exception text.
            result.Add(" » " & _PedirProcesso.NIF)
            result.Add(resultMatricula.Item2)

        Catch ex As Exception

            result.Add(" » " & _PedirProcesso.NIF)
            result.Add(ex.ToString)

        End Try

        _LResultEnvio = result

        ' Clears the snapshot and the NIF box, so the next request needs a new NIF.
        _PedirProcesso = Nothing
        Me.txtNIF.Text = Nothing

    End Sub

    Private Sub Exportou()

        ' Only errors raised when starting the task land here; in that case the form is not marked
        ' as having sent.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        ' ExportaIdentificacoes always leaves two lines, so this branch normally runs and marks
        ' the form even when the API reported failure.
        If _LResultEnvio.Count > 0 Then
            Utils.OpenPopupErrosProgressBar(String.Join(vbNewLine, _LResultEnvio), "RESULTADO DA OPERAÇÃO")
            _PediuProcesso = True
            Exit Sub
        End If

        MyMsg.W("Processo pedido")
        _PediuProcesso = True

    End Sub

    Private Sub txtCodigoMISI_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtCodigoMISI.EnterKeyDown

        PesquisaEscola()

    End Sub


    Private Sub txtEscolaMISI_EnterKeyDown(sender As Object, e As EventArgs) Handles txtEscolaMISI.EnterKeyDown

        PesquisaEscola()

    End Sub

    Private Sub JPedirProcesso_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Raised on close if at least one send task completed.
        If _PediuProcesso Then RaiseEvent PediuProcesso()

    End Sub


End Class
