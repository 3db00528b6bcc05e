' Lets an employee's personal, identification, fiscal, banking, criminal-record and
' family-allowance data be edited, and submits the edits as one change request rather than writing
' them directly. SaveDados first checks the required identification fields, including whether the
' number is already in use, and stops with a message box on any failure. It then reads every form
' control into a local with a neutral default and pairs each one with the stored value held in the
' control's fields (_Identificacao, _Fiscal, _dadosSubsidioFamiliar, _dtoAtiv) as a
' DtoAtualizaDadosDetail. It passes the list to sAtualDados together with the observations and
' attachments, then returns the form to read-only mode and reloads it. The event handlers below
' keep the district, concelho and freguesia combos in step, check postal-code and date boxes, and
' open a locality search dialog.
Imports System.Linq
Imports Gizmox.WebGUI.Forms
Imports InovarDAL_DLL
Imports InovarServices.Pessoal.AtualizacaoDadosService
Imports InovarServices.DALDTOs
Imports InovarServices.DTOs
Imports InovarServices
Imports InovarServices.GLOBAL_


Partial Public Class TabAtualizacaoDados
    Inherits UserControlWithAnoLectivo

#Region "Gravar Dados"


    ''' <summary>
    ''' Builds and submits the change request from the current form state; the stored values that
    ''' each entry is compared against must already be loaded in the control's fields before this
    ''' runs.
    ''' </summary>
    Public Sub SaveDados()

        ' Validation errors are appended to this box's text one per line, so several failures are
        ' shown together in a single dialog.
        Dim msg As New MyOKMessageBox
        ' Becomes True as soon as any required-field check fails; the save is then abandoned once
        ' every check has run.
        Dim Flag_E_Preenchido As Boolean = False
        msg.TituloMensagem = "Validação de Campos"

#Region "Validações campos obrigatórios"

        ' Each local starts at a neutral default (0, "0" or ""), so an empty control sends that
        ' default rather than Nothing.
        Dim _IdTipoIdentificacao As Integer = 0
        Dim _IdEstadoCivil As Integer = 0
        ' "0" marks the number as not entered; the required check below treats an entry of
        ' literally "0" the same as an empty box.
        Dim _NumeroIdentificacao As String = "0"
        Dim _DataEmissaoIdentificacao As String = ""
        Dim _DataValidadeIdentificacao As String = ""

        ' Address ids stay 0 when the combo has no selection, which is the value then sent for
        ' that column.
        Dim _IdDistrito As Integer = 0
        Dim _IdConcelho As Integer = 0
        Dim _IdFreguesia As Integer = 0
        Dim _Morada As String = ""

        'Tipo de Identificação
        If CmbTipoIdentificacao.SelectedItem IsNot Nothing Then
            ' SelectedValue is converted only after SelectedItem is known to be set.
            _IdTipoIdentificacao = CInt(CmbTipoIdentificacao.SelectedValue)
        End If
        'Estado Civil
        If CmbEstadoCivil.SelectedItem IsNot Nothing Then
            _IdEstadoCivil = CInt(CmbEstadoCivil.SelectedValue)
        End If
        'Número de Identificação
        If Trim(TxtNumeroIdentificacao.Text) <> "" Then
            ' The untrimmed text is kept; Trim is used only to reject input that is nothing but
            ' spaces.
            _NumeroIdentificacao = TxtNumeroIdentificacao.Text
        End If
        'Data de Emissão de Identificação
        If IsDate(TxtDataEmissao.Text) Then
            ' Dates are kept as the raw text and only when IsDate accepts it; otherwise the empty
            ' string leads to the 1900-01-01 default further down.
            _DataEmissaoIdentificacao = TxtDataEmissao.Text
        End If
        'Data de Validade de Identificação
        If IsDate(TxtDataValidade.Text) Then
            _DataValidadeIdentificacao = TxtDataValidade.Text
        End If
        ' District, concelho and freguesia are read independently; nothing here checks that they
        ' belong to one another.
        If CmbDistrito.SelectedItem IsNot Nothing Then
            _IdDistrito = CInt(CmbDistrito.SelectedValue)
        End If
        If CmbConcelho.SelectedItem IsNot Nothing Then
            _IdConcelho = CInt(CmbConcelho.SelectedValue)
        End If
        If CmbFreguesia.SelectedItem IsNot Nothing Then
            _IdFreguesia = CInt(CmbFreguesia.SelectedValue)
        End If

        ' The number is checked only when a type is chosen, so a missing type produces a single
        ' message rather than two.
        If CmbTipoIdentificacao.SelectedItem Is Nothing Then
            msg.ConteudoMensagem += "Tem que escolher um Tipo de Identificação." & vbNewLine
            Flag_E_Preenchido = True
        Else
            ' Example: a box holding "   " leaves _NumeroIdentificacao at "0" and fails; a box
            ' holding "0" passes the first test but fails the second.
            If _NumeroIdentificacao = "0" Or TxtNumeroIdentificacao.Text = "" Then
                msg.ConteudoMensagem += "Tem que preencher o Número de Identificação." & vbNewLine
                Flag_E_Preenchido = True
            Else
                ' Asks the personnel service for other records using this number for this
                ' employee, passing "S" or "N" from _Docente; any returned entry blocks the save.
                Dim ListaOutros = ServicoPessoal.VerificaBIJaExiste(_IdFuncionario, _NumeroIdentificacao, If(_Docente, "S", "N"), True)
                If ListaOutros.Count > 0 Then
                    ' When the employee is editing their own data the message only says the number
                    ' is in use; otherwise the matching entries are listed one per line.
                    If _AlteracaoPeloProprio Then
                        msg.ConteudoMensagem += "Número de Identificação em uso."
                    Else
                        msg.ConteudoMensagem += "Número de Identificação em uso:" & vbNewLine & String.Join(vbNewLine, ListaOutros)
                    End If
                    Flag_E_Preenchido = True
                End If
            End If
        End If

        ' Exits before the wait cursor is set, so a failed validation never leaves the cursor
        ' stuck.
        If Flag_E_Preenchido Then
            msg.ShowDialog()
            Exit Sub
        End If

#End Region


        ' The cursor is restored only at the end of the successful path below.
        Cursor = Cursors.WaitCursor

        'Morada
        If Trim(TxtMorada.Text) <> "" Then
            _Morada = TxtMorada.Text
        End If

        'Código Postal
        Dim _ValidaCP = ServicoUtil.ValidaCodigoPostal(TxtCP4.Text, TxtCP3.Text, TxtCPLocalidade.Text)
        ' ValidaCodigoPostal is given the two code parts and the locality; when it returns
        ' entries, the first is taken as the postal-code id, and an empty result sends 0.
        Dim _IdCodPostal As Integer = 0
        If _ValidaCP.Count > 0 Then
            _IdCodPostal = CInt(_ValidaCP(0))
        End If

        'Telefone Pessoal
        Dim _Telefone As String = ""
        ' Phone, mobile and e-mail follow the same rule: whitespace-only input is sent as "",
        ' anything else unchanged.
        If Trim(TxtTelefone.Text) <> "" Then
            _Telefone = TxtTelefone.Text
        End If

        'Telemovel Pessoal
        Dim _Telemovel As String = ""
        If Trim(TxtTelemovel.Text) <> "" Then
            _Telemovel = TxtTelemovel.Text
        End If

        'Email Pessoal
        Dim _Email As String = ""
        If Trim(TxtEmail.Text) <> "" Then
            _Email = TxtEmail.Text
        End If

        'nmr dependentes
        Dim _NmrDependentes As Integer = 0
        Dim _NmrDependentesDeficientes As Integer = 0
        Dim _NumeroTitulares As Integer = 0
        Dim _IBAN As String = ""
        Dim _Swift As String = ""
        Dim _IdDeclaranteDef As Integer = 0
        Dim _TaxaIRS As Double = 0.0
        Dim _DeclaranteDeficiente As Boolean = False
        Dim _TipoRendimentoIRS As String = ""
        Dim _RendimentoAgregado As Double = 0.0
        Dim _RendimentoEscalao As Double = 0.0
        Dim _Escalao As String = ""

        ' Counts and the IRS rate fall back to 0 when the text is not numeric, so "abc" or an
        ' empty box sends 0 instead of failing.
        If IsNumeric(TxtNumeroDependentes.Text) Then
            _NmrDependentes = CInt(TxtNumeroDependentes.Text)
        End If

        If IsNumeric(TxtNumeroDependentesDeficientes.Text) Then
            _NmrDependentesDeficientes = CInt(TxtNumeroDependentesDeficientes.Text)
        End If

        If IsNumeric(TxtNumeroTitulares.Text) Then
            _NumeroTitulares = CInt(TxtNumeroTitulares.Text)
        End If

        ' CDbl follows the current culture, so the decimal separator accepted depends on it.
        If IsNumeric(TxtTaxaIRS.Text) Then
            _TaxaIRS = CDbl(TxtTaxaIRS.Text)
        End If

        ' IBAN and SWIFT are always trimmed and sent, even when empty.
        _IBAN = Trim(txtIban.Text)

        _Swift = Trim(txtSwift.Text)

        If CmbDeclaranteDeficiente.SelectedItem IsNot Nothing Then
            _IdDeclaranteDef = CInt(CmbDeclaranteDeficiente.SelectedValue)
        End If

        ' Only a combo value of 1 makes the declarant count as disabled; any other value, or no
        ' selection, gives False.
        If _IdDeclaranteDef = 1 Then
            _DeclaranteDeficiente = True
        End If

        ' The income type is sent as the combo's value as a string, or "" when nothing is chosen.
        If cmbTipoRendimentoIRS.SelectedItem IsNot Nothing Then
            _TipoRendimentoIRS = CStr(cmbTipoRendimentoIRS.SelectedValue)
        End If

        ' Income values need both non-blank and numeric text; anything else leaves 0.0.
        If Trim(txtRendimento.Text) <> "" Then
            If IsNumeric(txtRendimento.Text) Then
                _RendimentoAgregado = CDbl(txtRendimento.Text)
            End If
        End If

        If Trim(txtRendimento_Escalao.Text) <> "" Then
            If IsNumeric(txtRendimento_Escalao.Text) Then
                _RendimentoEscalao = CDbl(txtRendimento_Escalao.Text)
            End If
        End If

        If Trim(txtEscalao.Text) <> "" Then
            _Escalao = txtEscalao.Text
        End If

#Region "Transform Variaveis"


        ' Short aliases for the stored snapshots; each entry below takes its old value from one of
        ' these.
        Dim Ident = _Identificacao
        Dim Bancario = _Fiscal
        Dim Subsidio = _dadosSubsidioFamiliar
        Dim Profissionais = _dtoAtiv

        ' 1900-01-01 is the "no date" value used throughout, both for unparsed dates and for
        ' unused date slots in each entry.
        Dim _DataEmissaoIdentf As DateTime = New DateTime(1900, 1, 1)
        Dim _DataValidadeIdentf As DateTime = New DateTime(1900, 1, 1)
        Dim _DataEmissaoInserida As DateTime = New DateTime(1900, 1, 1)
        Dim _DataValidadeInserida As DateTime = New DateTime(1900, 1, 1)

        ' A stored date is parsed only when its trimmed text has at least 8 characters;
        ' "01/02/2020" (10) is converted and reduced to its date part, while "1/2/20" (6) keeps
        ' 1900-01-01.
        If Trim(Ident.DataEmissaoIdentificacao).Length >= 8 Then
            _DataEmissaoIdentf = UtilService.CDateMinha(Ident.DataEmissaoIdentificacao).Date
        End If
        If Trim(Ident.DataValidadeIdentificacao).Length >= 8 Then
            _DataValidadeIdentf = UtilService.CDateMinha(Ident.DataValidadeIdentificacao).Date
        End If
        ' The entered dates go through the same 8-character test and parser as the stored ones, so
        ' equal days compare equal regardless of time.
        If Trim(_DataEmissaoIdentificacao).Length >= 8 Then
            _DataEmissaoInserida = UtilService.CDateMinha(_DataEmissaoIdentificacao).Date
        End If
        If Trim(_DataValidadeIdentificacao).Length >= 8 Then
            _DataValidadeInserida = UtilService.CDateMinha(_DataValidadeIdentificacao).Date
        End If

        ' Criminal-record dates use the same 1900-01-01 default so empty stored and empty entered
        ' values match.
        Dim _RegCriminalDataEmissao As DateTime = New DateTime(1900, 1, 1, 0, 0, 0)
        Dim _RegCriminalDataValidade As DateTime = New DateTime(1900, 1, 1)
        Dim _RegCriminalDataEmissaoInserida As DateTime = New DateTime(1900, 1, 1)
        Dim _RegCriminalDataValidadeInserida As DateTime = New DateTime(1900, 1, 1)

        ' The stored emission date is converted with CDate, whereas the stored validity date below
        ' uses UtilService.CDateMinha.
        If Trim(Profissionais._RegCriminalDataEmissao).Length >= 8 Then
            _RegCriminalDataEmissao = CDate(Profissionais._RegCriminalDataEmissao)
        End If

        ' Entered criminal-record dates come from masked boxes and are read only when IsDate
        ' accepts the text.
        If IsDate(mskDataEmissaoRegCrim.Text) Then
            _RegCriminalDataEmissaoInserida = CDate(mskDataEmissaoRegCrim.Text)
        End If

        If Trim(Profissionais._RegCriminalDataValidade).Length >= 8 Then
            _RegCriminalDataValidade = UtilService.CDateMinha(Profissionais._RegCriminalDataValidade).Date
        End If
        If IsDate(mskDataValidadeRegCrim.Text) Then
            _RegCriminalDataValidadeInserida = UtilService.CDateMinha(mskDataValidadeRegCrim.Text)
        End If

#End Region

        ' One entry per editable field; the order of additions is the order passed to
        ' SavePedidoAtualizacaoDados.
        Dim l As New List(Of DtoAtualizaDadosDetail)

        ' Every entry uses the same argument layout: an id of 0, a label, table, column, field
        ' type and record key, then the stored value as string, bool, int, decimal and date, then
        ' the entered value in the same five slots, then False. Only the slot matching the field
        ' type carries data; the rest hold "", False, 0 or 1900-01-01.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Estado civil",
                 "Pessoal",
                 "ID_EstadoCivil",
                 TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "",
                 False,
                 Ident.FK_EstadoCivil, 0, New DateTime(1900, 1, 1), "", False,
                 _IdEstadoCivil, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Tipo identificação",
                 "Pessoal",
                 "FK_TipoIdentificacao",
                 TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "",
                 False,
                 Ident.FK_TipoIdentificacao, 0, New DateTime(1900, 1, 1), "", False,
                 _IdTipoIdentificacao, 0, New DateTime(1900, 1, 1), False))

        ' Text fields put the stored and entered values in the string slots and leave the numeric
        ' and date slots neutral.
        l.Add(New DtoAtualizaDadosDetail(
                  0,
                  "Número identificação",
                  "Pessoal",
                  "NumeroIdentificacao",
                  TipodeCampoBD.String_,
                  _IdFuncionario,
                  Ident.NumeroIdentificacao, False,
                  0, 0, New DateTime(1900, 1, 1),
                  _NumeroIdentificacao, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        ' Date fields carry only the date slots; the parsed values from above are compared, not
        ' the raw text.
        l.Add(New DtoAtualizaDadosDetail(
                  0,
                  "Data emissão identificação",
                  "Pessoal",
                  "DATA_EMI",
                  TipodeCampoBD.Data_,
                  _IdFuncionario,
                  "", False,
                  0, 0, _DataEmissaoIdentf,
                  "", False,
                  0, 0, _DataEmissaoInserida, False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Data validade identificação",
                 "Pessoal",
                 "DATA_VAL",
                 TipodeCampoBD.Data_,
                 _IdFuncionario,
                 "",
                 False,
                 0, 0, _DataValidadeIdentf, "", False,
                 0, 0, _DataValidadeInserida, False))

        ' Yes/no fields use the boolean slots, here the stored flag against the checkbox state.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Validade identificação (não aplicável)",
                 "Pessoal",
                 "ValidadeTipoIdentNaoAplica",
                  TipodeCampoBD.SimNao,
                 _IdFuncionario,
                 "",
                 Ident.ValidadeTipoIdentNaoAplica,
                 0, 0, New DateTime(1900, 1, 1),
                 "", ChkNaoAplicavel.Checked,
                  0, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Filiação 1",
                 "Pessoal",
                 "Filiacao1",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident._Filiacao1, False,
                 0, 0, New DateTime(1900, 1, 1),
                 txtFiliacao1.Text, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Filiação 2",
                 "Pessoal",
                 "Filiacao2",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident._Filiacao2, False,
                 0, 0, New DateTime(1900, 1, 1),
                 txtFiliacao2.Text, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Morada",
                 "Pessoal",
                 "MORADA",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident.Morada, False,
                 0, 0, New DateTime(1900, 1, 1),
                 TxtMorada.Text, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        ' The postal code is sent as the id returned by validation, not as the typed text.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Código postal",
                 "Pessoal",
                 "ID_CodPostal",
                  TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "",
                 False,
                 Ident.FK_CodigoPostal, 0, New DateTime(1900, 1, 1), "", False,
                  _IdCodPostal, 0, New DateTime(1900, 1, 1), False))

        ' The district, concelho and freguesia ids from the combos are sent as numeric fields,
        ' each against its stored foreign key.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Distrito",
                 "Pessoal",
                 "Distrito",
                  TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "",
                 False,
                 Ident.FK_Distrito, 0, New DateTime(1900, 1, 1), "", False,
                  _IdDistrito, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Concelho",
                 "Pessoal",
                 "Concelho",
                  TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "",
                 False,
                 Ident.FK_Concelho, 0, New DateTime(1900, 1, 1), "", False,
                  _IdConcelho, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Freguesia",
                 "Pessoal",
                 "Freguesia",
                  TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "",
                 False,
                 Ident.FK_Freguesia, 0, New DateTime(1900, 1, 1), "", False,
                  _IdFreguesia, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Telefone - pessoal",
                 "Pessoal",
                 "TELEF",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident.Telefone, False,
                 0, 0, New DateTime(1900, 1, 1),
                  _Telefone, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Telemóvel - pessoal",
                 "Pessoal",
                 "Telemovel",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident.Telemovel, False,
                 0, 0, New DateTime(1900, 1, 1),
                  _Telemovel, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Email - pessoal",
                 "Pessoal",
                 "EMAIL",
                 TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident.E_Mail, False,
                 0, 0, New DateTime(1900, 1, 1),
                  _Email, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        'inserir telefones e mails instituionais
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Telefone - institucional",
                 "Pessoal",
                 "TelemovelInstitucional",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident._TelemovelInstitucional, False,
                 0, 0, New DateTime(1900, 1, 1),
                  txtTelemovelInst.Text, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Email - institucional",
                 "Pessoal",
                 "EmailInstitucional",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Ident._EmailInstitucional, False,
                 0, 0, New DateTime(1900, 1, 1),
                  txtEmailInst.Text, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        ' Criminal-record fields take their stored values from _dtoAtiv rather than from the
        ' identification snapshot.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Registo Criminal - Descrição",
                 "Pessoal",
                 "RegCrim_Descricao",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Profissionais._RegCriminalDescricao, False,
                 0, 0, New DateTime(1900, 1, 1),
                  txtDescricaoRegCrim.Text, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        ' Date-typed fields carrying the DateTime values prepared in the region above.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Registo Criminal - Data Emissão",
                 "Pessoal",
                 "RegCrim_Emissao",
                  TipodeCampoBD.Data_,
                 _IdFuncionario,
                 "", False,
                 0, 0, _RegCriminalDataEmissao,
                  "", False,
                  0, 0, _RegCriminalDataEmissaoInserida, False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Registo Criminal - Data Validade",
                 "Pessoal",
                 "RegCrim_Validade",
                  TipodeCampoBD.Data_,
                 _IdFuncionario,
                 "", False,
                 0, 0, _RegCriminalDataValidade,
                  "", False,
                  0, 0, _RegCriminalDataValidadeInserida, False))

        ' Adds a marker entry only when an attachment object exists and actually holds an
        ' attachment; it has no table or column and its entered string is the literal "Anexo". The
        ' attachment itself is passed separately in the save call.
        If _dtoAnexoRegCrim IsNot Nothing Then
            If _dtoAnexoRegCrim._Anexo IsNot Nothing Then
                l.Add(New DtoAtualizaDadosDetail(
                         0,
                         "Registo Criminal - Anexo",
                         "",
                         "",
                         TipodeCampoBD.Numero,
                         _IdFuncionario,
                         "", False,
                         0, 0, New DateTime(1900, 1, 1),
                         "Anexo", False,
                          0, 0, New DateTime(1900, 1, 1), False))
            End If
        End If

#Region "IRS e Dados Familares"

        'dados bancarios
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "IBAN",
                 "Pessoal",
                 "IBAN",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Bancario.IBAN, False,
                 0, 0, New DateTime(1900, 1, 1),
                  _IBAN, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        ' The stored BIC/SWIFT comes from Codigo_SWIFT in the fiscal snapshot; the entered value
        ' is the trimmed text.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "BIC_SWIFT",
                 "Pessoal",
                 "SWIFT_BIC",
                  TipodeCampoBD.String_,
                 _IdFuncionario,
                 Bancario.Codigo_SWIFT, False,
                 0, 0, New DateTime(1900, 1, 1),
                  _Swift, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        'dados fiscais
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Declarante deficiente (IRS)",
                 "Pessoal",
                 "DECDEF",
                  TipodeCampoBD.SimNao,
                 _IdFuncionario,
                 "", Bancario.DeclaranteDeficiente,
                 0, 0, New DateTime(1900, 1, 1),
                  "", _DeclaranteDeficiente,
                  0, 0, New DateTime(1900, 1, 1), False))

        ' Numeric IRS fields compare the stored counts with the values parsed above, which are 0
        ' when the text was not numeric.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Número de titulares (IRS)",
                 "Pessoal",
                 "NUMTIT",
                  TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "", False,
                 Bancario.TitularesIRS, 0, New DateTime(1900, 1, 1),
                  "", False,
                  _NumeroTitulares, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Número de dependentes (IRS)",
                 "Pessoal",
                 "NUMFIL",
                  TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "", False,
                 Bancario.TotalDependentes, 0, New DateTime(1900, 1, 1),
                  "", False,
                  _NmrDependentes, 0, New DateTime(1900, 1, 1), False))


        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Número de dependentes deficientes (IRS)",
                 "Pessoal",
                 "NFILDEF",
                  TipodeCampoBD.Numero,
                 _IdFuncionario,
                 "", False,
                 Bancario.DependentesDeficientes, 0, New DateTime(1900, 1, 1),
                  "", False,
                  _NmrDependentesDeficientes, 0, New DateTime(1900, 1, 1), False))

        ' The rate uses the decimal slots, as do the family-allowance income values.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Taxa de IRS solicitada",
                 "Pessoal",
                 "TAXAIRS",
                  TipodeCampoBD.valorDecimal,
                 _IdFuncionario,
                 "", False,
                 0, Bancario.TaxaIRS, New DateTime(1900, 1, 1),
                  "", False,
                  0, _TaxaIRS, New DateTime(1900, 1, 1), False))


        ' Exemption is taken straight from the checkbox, so there is no unset state: unchecked
        ' always sends False.
        l.Add(New DtoAtualizaDadosDetail(
         0,
         "Isento de IRS",
         "Pessoal",
         "IsentoIRS",
         TipodeCampoBD.SimNao,
         _IdFuncionario,
         "",
         Bancario.Isento_IRS, 0, 0, New DateTime(1900, 1, 1),
         "",
         chkIsentoIRS.Checked, 0, 0, New DateTime(1900, 1, 1), False))

        ' The income type is sent whether or not the exemption box is checked.
        l.Add(New DtoAtualizaDadosDetail(
         0,
         "Tipo rendimento IRS (se isento)",
         "Pessoal",
         "TipoRendimentoIRS",
         TipodeCampoBD.String_,
         _IdFuncionario,
         Bancario.TipoRendimento_IRS,
         False,
         0, 0, New DateTime(1900, 1, 1),
         _TipoRendimentoIRS,
         False,
         0, 0, New DateTime(1900, 1, 1), False))

        ' Family-allowance entries are keyed by the allowance record's primary key instead of
        ' _IdFuncionario, because they target the PessoalSubsidioFamiliar table.
        Dim _IdPKSubsidio As Integer = Subsidio.PK_PessoalSubsidioFamiliar

        ' Entered incomes are 0.0 when the box was blank or non-numeric.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Subsídio Familiar - Rendimentos",
                 "PessoalSubsidioFamiliar",
                 "RendimentoAgregado",
                  TipodeCampoBD.valorDecimal,
                 _IdPKSubsidio,
                 "", False,
                 0, Subsidio.Rendimento_Agregado, New DateTime(1900, 1, 1),
                  "", False,
                  0, _RendimentoAgregado, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Subsídio Familiar - Rendimento/Escalão",
                 "PessoalSubsidioFamiliar",
                 "RendimentoEscalao",
                  TipodeCampoBD.valorDecimal,
                 _IdPKSubsidio,
                 "", False,
                 0, Subsidio.Rendimento_Escalao, New DateTime(1900, 1, 1),
                  "", False,
                  0, _RendimentoEscalao, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Subsídio Familiar - Escalão",
                 "PessoalSubsidioFamiliar",
                 "Escalao",
                 TipodeCampoBD.String_,
                 _IdPKSubsidio,
                   Subsidio.Escalao_Subsidio, False,
                 0, 0, New DateTime(1900, 1, 1),
                  _Escalao, False,
                  0, 0, New DateTime(1900, 1, 1), False))

        ' Both family-allowance flags come straight from their checkboxes.
        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Subsídio Familiar - Regime Monoparental",
                 "PessoalSubsidioFamiliar",
                 "RegimeMonoparental",
                     TipodeCampoBD.SimNao,
                 _IdPKSubsidio,
                 "",
                   Subsidio.Regime_Monoparental, 0, 0, New DateTime(1900, 1, 1),
                  "",
                  ckbRegimeMonoparental.Checked, 0, 0, New DateTime(1900, 1, 1), False))

        l.Add(New DtoAtualizaDadosDetail(
                 0,
                 "Subsídio Familiar - Gravidez",
                 "PessoalSubsidioFamiliar",
                 "Gravidez",
                     TipodeCampoBD.SimNao,
                 _IdPKSubsidio,
                 "",
                   Subsidio.Situacao_Gravidez, 0, 0, New DateTime(1900, 1, 1),
                  "",
                  ckbGravidez.Checked, 0, 0, New DateTime(1900, 1, 1), False))
#End Region

        ' Submits the whole list as a single request, with the observations, general and CV
        ' attachments, the user for the log and the criminal-record attachment; the method does
        ' not check a result before switching the form back.
        sAtualDados.SavePedidoAtualizacaoDados(0, _IdFuncionario, l, txtObservacoesServicos.Text, _dtoAnexos, _AnexosCurriculos, _LogUser, "", False, _dtoAnexoRegCrim)
        ' Puts the edit/save button back into its "Editar" state and locks the three data groups,
        ' leaving the form read-only.
        btEditarGravarDados.Tag = "Editar"
        btEditarGravarDados.Text = "Editar dados"
        gbIdentificacao.Enabled = False
        gbFiscal.Enabled = False
        gbCurriculo.Enabled = False

        ' Clears the observations and attachment grid so a later request starts empty.
        txtObservacoesServicos.Text = ""
        DGAnexos.Clear()

        ' Hides the observations/attachments area and shows the grid of submitted requests.
        gbObsAnexos.Visible = False
        DGSubmissoes.Visible = True

        Cursor = Cursors.Default

        MyMsg.W("Pedido submetido com sucesso.")

        ' Reloads the form with the same snapshot objects used for the comparison, so the
        ' displayed values revert to the stored ones while the request is pending.
        PopulateForm(_IdFuncionario, _Identificacao, _Fiscal, _dadosSubsidioFamiliar, _dtoAtiv, _AlteracaoPeloProprio)
    End Sub
#End Region


    ''' <summary>
    ''' Passes the chosen district id to CarregaComboConcelhos whenever the district selection
    ''' changes.
    ''' </summary>
    Private Sub CmbDistrito_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbDistrito.SelectedValueChanged
        ' Exits when nothing is selected or while Inicio is True, so combos set in code under that
        ' flag do not trigger cascading reloads.
        If CmbDistrito.SelectedItem Is Nothing Or Inicio Then Exit Sub
        CarregaComboConcelhos(CInt(CmbDistrito.SelectedValue))
    End Sub

    ''' <summary>
    ''' Same guard as the district handler, passing the concelho id on to CarregaComboFreguesias.
    ''' </summary>
    Private Sub CmbConcelho_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbConcelho.SelectedValueChanged
        If CmbConcelho.SelectedItem Is Nothing Or Inicio Then Exit Sub
        CarregaComboFreguesias(CInt(CmbConcelho.SelectedValue))
    End Sub

    ''' <summary>
    ''' Each postal-code part is validated both on Enter and on losing focus, so the check runs
    ''' however the user leaves the box.
    ''' </summary>
    Private Sub TxtCP4_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles TxtCP4.EnterKeyDown
        ValidaCP4()
    End Sub

    Private Sub TxtCP3_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles TxtCP3.EnterKeyDown
        ValidaCP3()
    End Sub

    Private Sub TxtCP3_LostFocus(sender As Object, e As EventArgs) Handles TxtCP3.LostFocus
        ValidaCP3()
    End Sub

    Private Sub TxtCP4_LostFocus(sender As Object, e As EventArgs) Handles TxtCP4.LostFocus
        ValidaCP4()
    End Sub

    ''' <summary>
    ''' Both identification date boxes are checked with Utils.ValidaDatasCaixas as soon as focus
    ''' leaves them, before SaveDados reads them.
    ''' </summary>
    Private Sub TxtDataEmissao_LostFocus(sender As Object, e As EventArgs) Handles TxtDataEmissao.LostFocus
        Utils.ValidaDatasCaixas("Data Emissão BI", TxtDataEmissao, True)
    End Sub

    Private Sub TxtDataValidade_LostFocus(sender As Object, e As EventArgs) Handles TxtDataValidade.LostFocus
        Utils.ValidaDatasCaixas("Data Validade BI", TxtDataValidade, True)
    End Sub

    ''' <summary>
    ''' Opens a locality search pre-filled with whatever postal code and locality are currently
    ''' typed.
    ''' </summary>
    Private Sub btProcurarLocalidade_Click(sender As Object, e As EventArgs) Handles btProcurarLocalidade.Click
        Dim JLocalidades As New JLocalidades()
        JLocalidades.ValorCP4 = TxtCP4.Text
        JLocalidades.ValorCP3 = TxtCP3.Text
        JLocalidades.ValorLocalidade = TxtCPLocalidade.Text
        JLocalidades.PopulateForm()
        ' The handler is attached before the modal ShowDialog call, so a postal code picked inside
        ' the dialog reaches InsereCodigoPostal; each click creates a fresh dialog instance.
        AddHandler JLocalidades.EscolheuCodigoPostal, AddressOf InsereCodigoPostal
        JLocalidades.ShowDialog()
    End Sub
End Class
