' Shows one training action of a staff member in a form where nothing can be edited. Callers set
' Accao and Docente before calling PopulateForm, because PopulateForm first builds the year combo,
' whose format depends on Docente, and then selects the action's Ano in it. PopulateForm then
' copies the action's fields and first attachment name into the controls and disables them all.
' The shared state is the attachment list and the action key, both filled from Accao.
Imports InovarDiretorHelper.Strings
Imports System.ComponentModel
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarDiretorHelper
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Public Class JAccaoFormacaoIgefe
    Inherits InovarMais.Core.Web.FormBase

#Region "Private"
    Private _Accao As DTOPessoalAccaoFormacao
    Private _Docente As Boolean
    Private _fkPessoal As Integer

    Private sImagens As New ImagensService
    Private filepath As String

    ''' <summary>
    ''' Starts empty and is replaced by the action's attachment list in PopulateForm.
    ''' </summary>
    Private DTODoc As New List(Of DTODocumentoPessoalAccaoFormacao)
    ''' <summary>
    ''' Stays 0 unless PopulateForm receives a non-null Accao.
    ''' </summary>
    Private PKPessoalAccao As Integer = 0


#End Region

#Region "Properties"

    ''' <summary>
    ''' Ação Formação 
    ''' </summary>
    <Browsable(False)>
    Public Property Accao() As DTOPessoalAccaoFormacao
        Get
            Return _Accao
        End Get
        Set(ByVal value As DTOPessoalAccaoFormacao)
            _Accao = value
        End Set
    End Property

    ''' <summary>
    ''' Indica se a ação de formação é de um docente ou de um funcionário 
    ''' </summary>
    <Browsable(False)>
    Public Property Docente() As Boolean
        Get
            Return _Docente
        End Get
        Set(ByVal value As Boolean)
            _Docente = value
        End Set
    End Property

    ''' <summary>
    ''' FK que liga à ficha do docente ou do funcionario 
    ''' </summary>
    <Browsable(False)>
    Public Property fkPessoal() As Integer
        Get
            Return _fkPessoal
        End Get
        Set(ByVal value As Integer)
            _fkPessoal = value
        End Set
    End Property

    ''' <summary>
    ''' Flag para ver se o utilizador editou algum campo antes de guardar 
    ''' </summary>
    Public _EditadoAntesGuardado As Boolean = False

    ''' <summary>
    ''' Evento de adicionar ação de formação 
    ''' </summary>
    ''' <param name="AccaoFormacao"></param>
    Public Event AccaoFormacaoAdicionada(ByVal AccaoFormacao As DTOPessoalAccaoFormacao, ByVal Editado As Boolean)

#End Region

#Region "Methods"

    ''' <summary>
    ''' Carrega anos letivos
    ''' </summary>
    Private Sub CarregaComboAnos()

        Dim dt As New DataTable
        Dim dataAno As String = ""
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        ' Years run from UserHelper.AnoCivilPrograma down to 1970, newest first.
        For ano As Integer = UserHelper.AnoCivilPrograma To 1970 Step -1
            dataAno = ""
            Dim anoAux As Integer = 0

            If Me.Docente Then
                ' GESTÃO DA ACCAO FORMACAO DOCENTE
                anoAux = CInt(Mid(ano, 3, 2)) + 1
                ' For 1999 the digits 99 become 100, which the code writes as "00", giving
                ' "1999/00".
                dataAno = ano & "/" & If(anoAux < 10, "0", "") & If(anoAux > 99, "00", anoAux)
            Else
                ' GESTÃO DA ACCAO FORMACAO FUNCIONARIOS
                dataAno = ano
            End If

            ' ID and display text are the same string, so Accao.Ano must use this exact format to
            ' be selected.
            dt.Rows.Add(dataAno, dataAno)
            dt.AcceptChanges()
        Next

        Me.CmbAnoLectivo.DataSource = dt.DefaultView
        Me.CmbAnoLectivo.DisplayMember = "Descricao"
        Me.CmbAnoLectivo.ValueMember = "ID"
        ' Leaves no year chosen until PopulateForm sets one.
        CmbAnoLectivo.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Insere dados num form
    ''' </summary>
    Public Sub PopulateForm()
        ' The combo is filled first so that the SelectedValue assignment below can find a matching
        ' row.
        CarregaComboAnos()

        If Accao IsNot Nothing Then
            PKPessoalAccao = Accao.PK_RegBioAccaoFormacao
            Me.CmbAnoLectivo.SelectedValue = Accao.Ano
            Me.txtInstituicao.Text = Accao._Instituicao
            Me.txtFormacao.Text = Accao.Formacao
            Me.TxtHoras.Text = Accao.Horas
            Me.txtHorasPorUtilizar.Text = Accao._NumHorasPorUtilizar
            Me.msktxtDataInicio.Text = Accao._DataInicio
            Me.msktxtDataTermo.Text = Accao._DataTermo
            Me.TxtCreditos.Text = Accao.Creditos
            Me.txtClassificacao.Text = Accao._Classificacao
            Me.chkArtigo8.Checked = Accao._Artigo8
            Me.chkArtigo9.Checked = Accao._Artigo9
            Me.txtObservacoes.Text = Accao.Observacoes

            ' Only the first attachment's description is shown, although the whole list is kept.
            DTODoc = Accao.Anexos_AccaoFormacao
            If Accao.Anexos_AccaoFormacao.Count > 0 Then
                Me.txtAnexo.Text = (Accao.Anexos_AccaoFormacao(0)).Descricao_Ficheiro
            End If

        End If

        ' These run whether or not Accao was set, so the form is always view-only after
        ' PopulateForm.
        CmbAnoLectivo.Enabled = False
        txtInstituicao.Enabled = False
        txtFormacao.Enabled = False
        TxtHoras.Enabled = False
        txtHorasPorUtilizar.Enabled = False
        msktxtDataInicio.Enabled = False
        msktxtDataTermo.Enabled = False
        TxtCreditos.Enabled = False
        txtClassificacao.Enabled = False
        chkArtigo8.Enabled = False
        chkArtigo9.Enabled = False
        ' Observations are made read-only rather than disabled.
        txtObservacoes.ReadOnly = True

    End Sub


    ''' <summary>
    ''' Wraps Utils.MostraMessageBox, supplying the attachments title when the caller gives none.
    ''' </summary>
    Private Sub Warning(ByVal msg As String, Optional ByVal title As String = "Anexos Acção Formação")
        Utils.MostraMessageBox(title, msg)

    End Sub


#End Region

End Class
