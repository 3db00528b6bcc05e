' Loads school, user and configuration data from the database, the current session, the membership
' roles and the app settings, and stores it in the shared UserHelper properties that the rest of
' the program reads. CarregaVariaveisGlobais is the main entry point: it fills the active years,
' the absence settings, the user's roles, the Config row 1 values and the school data, then the
' report logos, the payroll month and the flags that depend on the school's NIF. CarregaDadosExtra
' has to run after CarregaDadosEscola because it reads EscolaNIFEscola. PreencheDadosUtilizador
' filters profiles through UserHelper.AcessoMenuVM, which CarregamentoInfoAcessosPorPerfil
' creates, so that routine must run first. The connection string functions build SQL Server
' strings from app settings or from a server name passed in.
Imports Pessoal.UserControls
Imports InovarDal
Imports System.Configuration
Imports System.Reflection
Imports System.Web
Imports System.Web.Security
Imports InovarServices
Imports InovarServices.DTOs.InovarDirectorPessoal
Imports InovarServices.DTOs.TruncaturaPreCicloUm
Imports InovarServices.Edubox
Imports InovarServices.Interfaces
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarDal.DALMISI
Imports InovarMais.Core.Extensions
Imports InovarServices.GLOBAL_.Politicas
Imports InovarServices.PE.FeriasServices

Namespace Vars

    Public Class Variaveis

        ''' <summary>
        ''' Shared field, so one instance per application domain and not per user; it starts with
        ''' two empty strings.
        ''' </summary>
        Public Shared _dtoInfoEscolaKenn As New DALDTOsPESSOAL.DTOInfoEscola("", "")

        Public Shared Sub CarregaInfoEscolaParaKeen()

        End Sub

        ''' <summary>
        ''' Steps run in a fixed order: later loaders read values that earlier ones store in
        ''' UserHelper, and CarregaDadosExtra needs the NIF that CarregaDadosEscola sets.
        ''' </summary>
        Public Shared Sub CarregaVariaveisGlobais()

            Dim VariavelServices As New AnoLectivoService

            UserHelper.AnoCivilPrograma = VariavelServices.DaAnoCivilActivo()
            UserHelper.AnoLectivoTexto = VariavelServices.DaAnoLectivoActivo()

            ' Runs before the user block, so the absence authorisation setting is loaded whatever
            ' the user type is.
            PreencheDadosConfigFaltas()

            ' Session roles and personal data are loaded only when TipoUtilizadorProgramaInovar is
            ' False; otherwise UserHelper.Roles and the role flags keep the values they already
            ' had.
            If UserHelper.TipoUtilizadorProgramaInovar = False Then
                ' The user name comes from the "MyUserName" session key, so a session must exist
                ' and that key must already be set when this runs.
                Dim UserNameLogado As String = HttpContext.Current.Session.Item("MyUserName")
                Dim RolesUser = Roles.GetRolesForUser(UserNameLogado)
                UserHelper.Roles = RolesUser

                PreencheDadosUtilizador(RolesUser, UserNameLogado)

            End If


            ' Reads configuration row 1; when that row does not exist (IsNew), every mail, SIGA,
            ' multi-currency and birthday setting below keeps its previous UserHelper value.
            Dim Config As New DALPESSOAL.Config(1)

            If Config.IsNew = False Then

                ' Each setting is copied only when the column is not Nothing or its HasValue flag
                ' is set, so an empty column never clears a value that was loaded before.
                If Not Config.Smtp Is Nothing Then UserHelper.EmailSMTP = Config.Smtp
                If Not Config.LoginContaMail Is Nothing Then UserHelper.EmailLoginSMTP = Config.LoginContaMail
                If Not Config.PasswContaMail Is Nothing Then UserHelper.EmailPasswSMTP = Config.PasswContaMail
                If Not Config.PortaSMTP Is Nothing Then UserHelper.EmailPortaSMTP = Config.PortaSMTP
                ' Boolean and numeric columns go through the generated HasValue flags, because
                ' reading a null nullable column directly would fail.
                If Config.AutenticacaoMailHasValue = True Then UserHelper.EmailSSL = Config.AutenticacaoMail
                If Not Config.RemetenteAlternativoEmail Is Nothing Then UserHelper.EmailNomeAmigavel = Config.RemetenteAlternativoEmail
                If Not Config.EmailResponderPara Is Nothing Then UserHelper.EmailResponderPara = Config.EmailResponderPara
                If Config.UtilizaGestaoProcessosHasValue Then UserHelper.EscolaUsaGestaoProcessos = Config.UtilizaGestaoProcessos
                If Config.UtilizaGestaoProcessosVencHasValue Then UserHelper.EscolaUsaGestaoProcessosVenc = Config.UtilizaGestaoProcessosVenc
                If Config.Fk_FuncResponsavelVencHasValue Then UserHelper.EscolaGestProcVencFKResponsavel = Config.Fk_FuncResponsavelVenc
                If Not Config.WebServerSige3 Is Nothing Then UserHelper.WebServiceSIGE3 = Config.WebServerSige3
                If Not Config.PortalUnicardSIGE Is Nothing Then UserHelper.PortalUnicardSIGE = Config.PortalUnicardSIGE
                If Not Config.EmailsParaComunicacaoFaltas Is Nothing Then UserHelper.EmailsParaComunicacaoFaltas = Config.EmailsParaComunicacaoFaltas
                If Config.MultiMoedaHasValue = True Then UserHelper.EscolaMultiMoeda = Config.MultiMoeda
                If Not Config.SiglaMultimoeda Is Nothing Then UserHelper.EscolaMultiMoedaSiglaMoeda = Config.SiglaMultimoeda
                If Not Config.DescricaoMultimoeda Is Nothing Then UserHelper.EscolaMultiMoedaDescricaoMoeda = Config.DescricaoMultimoeda
                If Not Config.DescricaoMultimoedaPlural Is Nothing Then UserHelper.EscolaMultiMoedaDescricaoMoedaPlural = Config.DescricaoMultimoedaPlural
                If Config.TrataNumDiasSSHorIncompletosHasValue = True Then UserHelper.TratarNumDiasSSHorIncompletos = Config.TrataNumDiasSSHorIncompletos
                If Not Config.Aniversario_EmailCC Is Nothing Then UserHelper.EscolaAniversarioBCC = Config.Aniversario_EmailCC
                If Not Config.Aniversario_Assunto Is Nothing Then UserHelper.EscolaAniversarioAssunto = Config.Aniversario_Assunto
                If Not Config.Aniversario_Texto Is Nothing Then UserHelper.EscolaAniversarioTexto = Config.Aniversario_Texto
                If Config.EmailAniversarioConfigHoraHasValue = True Then UserHelper.EscolaAniversarioConfigHoraEnvio = Config.EmailAniversarioConfigHora
                If Not Config.EmailAniversarioHoraEnvio Is Nothing Then UserHelper.EscolaAniversarioHoraEnvio = Config.EmailAniversarioHoraEnvio
                If Config.UsarEmailInstParaEnvioHasValue = True Then UserHelper.UsarEmailInstitucionalComunicacoes = Config.UsarEmailInstParaEnvio
                If Config.ExportaDadosParaSIGAHasValue = True Then UserHelper.Escola_EnviaFaltasSIGA = Config.ExportaDadosParaSIGA
                If Not Config.EndPointSigaFaltas Is Nothing Then UserHelper.Escola_EndPointFaltasSIGA = Config.EndPointSigaFaltas
                If Not Config.LoginSigaFaltas Is Nothing Then UserHelper.Escola_LoginFaltasSIGA = Config.LoginSigaFaltas
                If Not Config.PasswSigaFaltas Is Nothing Then UserHelper.Escola_PasswFaltasSIGA = Config.PasswSigaFaltas
                If Config.ComunFaltaGestorSupervisorHasValue = True Then UserHelper.Escola_ComunFaltasFluxoGestorSuperv = Config.ComunFaltaGestorSupervisor
                If Config.TipoTaxaIRSRetroativosHasValue Then UserHelper.TipoTaxaIRSRetroativos = Config.TipoTaxaIRSRetroativos
                ' The TemposDoHorarioCompl22Horas column is stored in
                ' UserHelper.TemposEmDiasFerias under a different name.
                If Config.TemposDoHorarioCompl22HorasHasValue Then UserHelper.TemposEmDiasFerias = Config.TemposDoHorarioCompl22Horas


            End If

            ' Runs outside the Config block, so the SIGA link permission is refreshed on every
            ' call and comes from the Edubox configuration looked up with the user's logged IP
            ' values.
            UserHelper.Escola_PermiteLigacaoSIGA = PermissaoEdubox.GetConfig(UserHelper.LogUtilizadorIP, UserHelper.LogIPAdress).AtivoParaInovarPessoal

            CarregaDadosEscola()

            CarregaLogotiposRelatorios(1)

            CarregaVariaveisVencimentos(1)

            CarregaDadosExtra()

        End Sub

        ''' <summary>
        ''' Copies school row 1 into UserHelper; if the row is missing, nothing is changed except
        ''' the demo name override at the end.
        ''' </summary>
        Public Shared Sub CarregaDadosEscola()

            Dim Escola As New DALPESSOAL.Escola(1)

            If Not Escola.IsNew Then

                UserHelper.EscolaNomeEscola = Escola.NomeEscola
                UserHelper.EscolaNomeEscolaImpressao = Escola.NomeEscolaImpressao
                UserHelper.EscolaMoradaEscola = Escola.MoradaEscola

                ' The postcode is looked up only when the school has a postcode id and that
                ' postcode row exists; otherwise EscolaCodigoPostalEscola keeps its earlier value.
                If Escola.Id_Codigo_PostalHasValue Then
                    Dim Cp As New T_Codigos_Postai(Escola.Id_Codigo_Postal)
                    If Cp.IsNew = False Then
                        ' An empty or "0" CP3 is left out. For example Codigo 1000, CP3 123 and
                        ' Localidade X give "1000-123 X", while CP3 "0" gives "1000 X".
                        If Cp.CP3 = "" Or Cp.CP3 = "0" Then
                            UserHelper.EscolaCodigoPostalEscola = Cp.Codigo & " " & Cp.Localidade
                        Else
                            UserHelper.EscolaCodigoPostalEscola = Cp.Codigo & "-" & Cp.CP3 & " " & Cp.Localidade
                        End If
                    End If
                End If

                If Escola.Fk_EscolaMISIHasValue Then UserHelper.EscolaIDEscolaMISI = Escola.Fk_EscolaMISI
                UserHelper.EscolaCodigoEscolaMISI = Escola.CodigoEscolaMISI

                UserHelper.EscolaTelefoneEscola = Escola.Telefone
                UserHelper.EscolaFaxEscola = Escola.Fax
                UserHelper.EscolaEmailEscola = Escola.Email


                If Escola.Id_DistritoHasValue Then UserHelper.EscolaIDDistritoEscola = Escola.Id_Distrito
                If Escola.Id_ConcelhoHasValue Then UserHelper.EscolaIDConcelhoEscola = Escola.Id_Concelho
                If Escola.Id_FreguesiaHasValue Then UserHelper.EscolaIDFreguesiaEscola = Escola.Id_Freguesia

                UserHelper.EscolaNIFEscola = Escola.Nc


                UserHelper.EscolaNIBEscola = Escola.Nib
                ' IBAN and BIC are copied only when the column value is not DBNull, so a null
                ' column keeps the previous UserHelper value.
                If Escola.Iban IsNot DBNull.Value Then UserHelper.EscolaIBANEscola = Escola.Iban
                If Escola.Swift_Bic IsNot DBNull.Value Then UserHelper.EscolaBICSWIFTEscola = Escola.Swift_Bic
                UserHelper.EscolaCodigoServicoCPME = Escola.CodigoServicoCPME

                ' All three region flags are reset first, so after a load exactly one of them is
                ' True.
                UserHelper.EscolaEscolaAcores = False
                UserHelper.EscolaEscolaMadeira = False
                UserHelper.EscolaEscolaContinente = False

                If Escola.Fk_DreHasValue Then
                    ' Fk_Dre 6 selects the Açores branch and 7 selects Madeira. Any other value,
                    ' for example 3, sets Continente, and so does a school with no Fk_Dre (the
                    ' Else below).
                    Select Case Escola.Fk_Dre
                        Case 6  'açores
                            UserHelper.EscolaEscolaAcores = True
                        Case 7  'madeira
                            UserHelper.EscolaEscolaMadeira = True
                        Case Else ' todos os outros tratam vencimentos da mesma forma
                            UserHelper.EscolaEscolaContinente = True

                    End Select
                Else
                    UserHelper.EscolaEscolaContinente = True
                End If

                UserHelper.EscolaLocalidadeImpressaoEscola = Escola.LocalidadeImpressao

                ' The executive body name is filled only when the school has an organ code and
                ' that Orgao row exists.
                If Escola.Codigo_OrgaoHasValue Then
                    Dim Orgao As New DALPESSOAL.Orgao(Escola.Codigo_Orgao)
                    If Orgao.IsNew = False Then
                        UserHelper.EscolaNomeTipoOrgaoExecutivo = Orgao.Nome_Orgao

                    End If
                End If


                UserHelper.EscolaNomePresidente = Escola.Pres_Cd
                ' The sex of the executive head is copied only when it is not DBNull, the same
                ' check used for IBAN and BIC.
                If Escola.Sexo_Cd IsNot DBNull.Value Then UserHelper.EscolaSexoTipoOrgaoExecutivo = Escola.Sexo_Cd

                ' Same pattern as the Orgao lookup, using the administrative organ code and the
                ' Sae table.
                If Escola.Codigo_Orgao_AdmHasValue Then
                    Dim Sae As New DALPESSOAL.Sae(Escola.Codigo_Orgao_Adm)
                    If Sae.IsNew = False Then
                        UserHelper.EscolaNomeTipoOrgaoAdministrativo = Sae.Nome_Sae

                    End If
                End If

                UserHelper.EscolaNomeDoAdministrativo = Escola.Chefe_Adm
                UserHelper.EscolaNomeDoTesoureiro = Escola.Tesoureiro


                ' The five organic classification parts are copied straight across, without null
                ' checks.
                UserHelper.EscolaClassifOrg_MIN = Escola.EscolaMin
                UserHelper.EscolaClassifOrg_SEC = Escola.EscolaSE
                UserHelper.EscolaClassifOrg_CAP = Escola.EscolaCap
                UserHelper.EscolaClassifOrg_DIV = Escola.EscolaDiv
                UserHelper.EscolaClassifOrg_SUB = Escola.EscolaSub

                UserHelper.EscolaCodigo_SS = Escola.CodigoSS
                UserHelper.EscolaNumero_SS = Escola.NumeroSS

                If Escola.CodigoCGAHasValue Then UserHelper.EscolaCodigoCGA = Escola.CodigoCGA

                UserHelper.EscolaDescricaoCGA = Escola.DescricaoCGA
                UserHelper.EscolaNumGuiaCGA = Escola.NumGuiaCGA

                UserHelper.EscolaCodigoTransfCGA = Escola.ReferenciaTransfCGA

                ' The payroll email is set only when the column is not DBNull; otherwise the
                ' earlier value stays.
                If Escola.EmailParaVencimentos IsNot DBNull.Value Then
                    UserHelper.EscolaEmailVencimentos = Escola.EmailParaVencimentos
                End If

            End If

            ' For program users logged in as APRESENTACAO (compared after UCase, so case does not
            ' matter), both school names are replaced with a fixed demo name after the database
            ' values are loaded, so the override always wins.
            If UserHelper.TipoUtilizadorProgramaInovar And UCase(HttpContext.Current.Session.Item("MyUserName")) = "APRESENTACAO" Then
                UserHelper.EscolaNomeEscola = "Escola Apresentação"
                UserHelper.EscolaNomeEscolaImpressao = "Escola Apresentação"
            End If

        End Sub

        ''' <summary>
        ''' Fills UserHelper with the report logos of the given school, both as the service DTO and
        ''' as a one-row DataTable that report code can bind to.
        ''' </summary>
        Public Shared Sub CarregaLogotiposRelatorios(Escola As Integer)

            Dim TabelaImagens As New DALIMAGENS.LogotiposRelatoriosPessoal(DALIMAGENS.LogotiposRelatoriosPessoal.Columns.Fk_Escola, Escola)

            ' The byte arrays come from ImagensService for the school id; the DataTable columns
            ' below are filled from this DTO.
            Dim dadosImagens As DALDTOs.DTOLogotiposRelatoriosByte = (New ImagensService()).DaLogotiposRelatoriosByte(Escola)

            'EVITAR IR BUSCAR COLUNAS QUE NÃO TEM CONTEUDO, NÃO SEI PORQUE NÃO FUNCIONA QUANDO FEITO AQUI, 
            'SÓ FUNCIONOU QUANDO FOI CHAMADO O FICHEIRO NO CARREGAMENTO DA PAGINA

            UserHelper.LogotiposRelatoriosPessoal = dadosImagens


            ' A new DataTable is created on each call, so logos from an earlier load are never
            ' mixed with the current ones.
            UserHelper.LogotiposRelatoriosDataTable = New DataTable
            UserHelper.LogotiposRelatoriosDataTable.Columns.Add("SecretariaRegional", GetType(Byte()))
            UserHelper.LogotiposRelatoriosDataTable.Columns.Add("EscolaDireita", GetType(Byte()))
            UserHelper.LogotiposRelatoriosDataTable.Columns.Add("EscolaEsquerda", GetType(Byte()))
            UserHelper.LogotiposRelatoriosDataTable.Columns.Add("EscolaCentro", GetType(Byte()))

            Dim cp_escolaDireita As Byte() = Nothing
            Dim cp_escolaEsquerda As Byte() = Nothing

            ' A position of "D" puts the school logo in the right-hand column; any other value,
            ' Nothing included, puts it in the left-hand column. The column that is not chosen
            ' stays Nothing.
            If dadosImagens.LogotipoEscola_Posicao = "D" Then
                cp_escolaDireita = dadosImagens.Logotipo_Escola
            Else
                cp_escolaEsquerda = dadosImagens.Logotipo_Escola
            End If

            ' Values are passed in column order: ministry logo, right, left, then the school logo
            ' again for the centre, which is filled whatever the position is.
            UserHelper.LogotiposRelatoriosDataTable.Rows.Add(dadosImagens.Logotipo_ME, cp_escolaDireita, cp_escolaEsquerda, dadosImagens.Logotipo_Escola)

            ' AcceptChanges marks the added row as Unchanged, so the table holds no pending
            ' changes.
            UserHelper.LogotiposRelatoriosDataTable.AcceptChanges()

        End Sub

        ''' <summary>
        ''' Stores the active payroll year and month of the given school, as UtilVencimentosService
        ''' returns them.
        ''' </summary>
        Public Shared Sub CarregaVariaveisVencimentos(IDEscola As Integer)

            Dim VencimentosServices As New UtilVencimentosService

            UserHelper.VencimentosAnoActivo = VencimentosServices.DaAnoActivoVencimento(IDEscola)
            UserHelper.VencimentosMesActivo = VencimentosServices.DaMesActivoVencimento(IDEscola)

        End Sub

        ''' <summary>
        ''' Sets per-school flags by comparing the NIF loaded by CarregaDadosEscola, so it must run
        ''' after that routine.
        ''' </summary>
        Private Shared Sub CarregaDadosExtra()

            ' If(condition, True, False) returns the comparison result, so each flag is recomputed
            ' on every call and becomes False for any other NIF.
            UserHelper.ColegioDrarafen = If(UserHelper.EscolaNIFEscola = "502697334", True, False)

            UserHelper.EscolaPortuguesaSaoTomePrincipe = If(UserHelper.EscolaNIFEscola = "600087000", True, False)
            ' This flag accepts either of two NIF values.
            UserHelper.EscolaPortuguesaAngola = If(UserHelper.EscolaNIFEscola = "600087611" OrElse UserHelper.EscolaNIFEscola = "600086984", True, False)
            UserHelper.EscolaPortuguesaCaboVerde = If(UserHelper.EscolaNIFEscola = "600086984", True, False)

            UserHelper.Escola_DRSelvaRix = If(UserHelper.EscolaNIFEscola = "600011607", True, False)

            UserHelper.Escola_Talrivan = If(UserHelper.EscolaNIFEscola = "600077110", True, False)
            UserHelper.Escola_Velmevel = If(UserHelper.EscolaNIFEscola = "600084108", True, False)
            UserHelper.Escola_LANREREN = If(UserHelper.EscolaNIFEscola = "600084094", True, False)
            UserHelper.Escola_WellaTec = If(UserHelper.EscolaNIFEscola = "600084140", True, False)
            UserHelper.Escola_PortuguesaMocambique = If(UserHelper.EscolaNIFEscola = "600063500", True, False)
            UserHelper.Escola_SolviRio = If(UserHelper.EscolaNIFEscola = "600021777", True, False)

            ' Because the flags above are recomputed first, this municipality flag always reflects
            ' the NIF loaded in this call.
            Dim estaFederadoLORRIRIA As Boolean = True
            ' estaFederadoLORRIRIA is always True, so each comparison is true exactly when that school
            ' flag is set. Escola_Municipio_LORRIRIA ends up true when any of the DRSelvaRix,
            ' Talrivan, Velmevel or LANREREN flags is true, and false otherwise.
            If estaFederadoLORRIRIA = UserHelper.Escola_DRSelvaRix OrElse estaFederadoLORRIRIA = UserHelper.Escola_Talrivan OrElse estaFederadoLORRIRIA = UserHelper.Escola_Velmevel OrElse estaFederadoLORRIRIA = UserHelper.Escola_LANREREN Then
                UserHelper.Escola_Municipio_LORRIRIA = True
            Else
                UserHelper.Escola_Municipio_LORRIRIA = False
            End If

            ' No Case Else, so Escola_MunicipioCALVADEX is only ever set to True here; for a NIF
            ' outside these five values it keeps whatever value it already had.
            Select Case UserHelper.EscolaNIFEscola
                Case "600077667", "600085139", "600080005", "600074242", "600085210"
                    UserHelper.Escola_MunicipioCALVADEX = True
            End Select

            UserHelper.EscolaPodeSincronizarDocentesFaltaram = True

            ' Builds the connection string for the users database with the SubSonic helper and
            ' keeps it in UserHelper for later use.
            UserHelper.ConfigConnStringUtilizadores = SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()

        End Sub

        ''' <summary>
        ''' An empty Verificar, or Nothing (which VB treats as equal to ""), uses the
        ''' ServidorTruncatura app setting as the data source; any other value is used as the server
        ''' name. Windows integrated security is used in both cases.
        ''' </summary>
        Public Shared Function ConnStringTruncatura(Optional Verificar As String = "") As String

            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorTruncatura") & "; Database=Truncatura; Integrated Security=true;"
            Else
                Return "Data Source=" & Verificar & "; Database=Truncatura; Integrated Security=true;"
            End If

        End Function

        ''' <summary>
        ''' The database name comes from UserHelper.EscolaNomeBDGestRec as it is when the function
        ''' is called, so that value must already be loaded; the server comes from the
        ''' ServidorVencimentos app setting unless Verificar names one.
        ''' </summary>
        Public Shared Function ConnStringVencimentos(Optional Verificar As String = "") As String

            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorVencimentos") & "; Database=" & UserHelper.EscolaNomeBDGestRec & "; Integrated Security=true;"
            Else
                Return "Data Source=" & Verificar & "; Database=" & UserHelper.EscolaNomeBDGestRec & "; Integrated Security=true;"
            End If

        End Function


        ''' <summary>The SQL login of the ComLogin connection strings, from the UtilizadorTrunca and PasswordTrunca app settings.</summary>
        Private Shared ReadOnly Property LoginTrunca As String
            Get
                ' Built on every read, so changes to these two app settings apply to the next
                ' connection string that is built.
                Return "User ID=" & ConfigurationManager.AppSettings("UtilizadorTrunca") & "; password=" & ConfigurationManager.AppSettings("PasswordTrunca")
            End Get
        End Property

        ''' <summary>
        ''' Same Verificar rule as the other builders: blank or Nothing reads the
        ''' ServidorTruncaPreCicloUm app setting; the database name is always TruncaturaPreCicloUm.
        ''' </summary>
        Public Shared Function ConnStringTruncaPreCicloUmComLogin(Optional Verificar As String = "") As String

            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorTruncaPreCicloUm") & "; Database=TruncaturaPreCicloUm; " & LoginTrunca & "; Integrated Security=false;"
            Else
                Return "Data Source=" & Verificar & "; Database=TruncaturaPreCicloUm; " & LoginTrunca & "; Integrated Security=false;"
            End If

        End Function

        Public Shared Function ConnStringTruncaturaComLogin(Optional Verificar As String = "") As String

            ' These ComLogin variants set Integrated Security=false and connect with the SQL login
            ' of the UtilizadorTrunca and PasswordTrunca app settings instead of the process identity.
            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorTruncatura") & "; Database=Truncatura; " & LoginTrunca & "; Integrated Security=false;"
            Else
                Return "Data Source=" & Verificar & "; Database=Truncatura; " & LoginTrunca & "; Integrated Security=false;"
            End If

        End Function


        ''' <summary>
        ''' Fixed database TruncaturaIdent; the server comes from ServidorTruncaIdent unless
        ''' Verificar is not blank.
        ''' </summary>
        Public Shared Function ConnStringTruncaIdentComLogin(Optional Verificar As String = "") As String

            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorTruncaIdent") & "; Database=TruncaturaIdent; " & LoginTrunca & "; Integrated Security=false;"
            Else
                Return "Data Source=" & Verificar & "; Database=TruncaturaIdent; " & LoginTrunca & "; Integrated Security=false;"
            End If

        End Function

        ''' <summary>
        ''' Fixed database TruncaturaImagens; the server comes from ServidorTruncaImagens unless
        ''' Verificar is not blank.
        ''' </summary>
        Public Shared Function ConnStringTruncaImagensComLogin(Optional Verificar As String = "") As String

            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorTruncaImagens") & "; Database=TruncaturaImagens; " & LoginTrunca & "; Integrated Security=false;"
            Else
                Return "Data Source=" & Verificar & "; Database=TruncaturaImagens; " & LoginTrunca & "; Integrated Security=false;"
            End If

        End Function

        ''' <summary>
        ''' Fixed database TruncaturaMISI; the server comes from ServidorTruncaMISI unless Verificar
        ''' is not blank.
        ''' </summary>
        Public Shared Function ConnStringTruncaMISIComLogin(Optional Verificar As String = "") As String

            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorTruncaMISI") & "; Database=TruncaturaMISI; " & LoginTrunca & "; Integrated Security=false;"
            Else
                Return "Data Source=" & Verificar & "; Database=TruncaturaMISI; " & LoginTrunca & "; Integrated Security=false;"
            End If

        End Function

        ''' <summary>
        ''' SQL login variant of ConnStringVencimentos; it also takes its database name from
        ''' UserHelper.EscolaNomeBDGestRec at call time.
        ''' </summary>
        Public Shared Function ConnStringVencimentosComLogin(Optional Verificar As String = "") As String

            If Verificar = "" Then
                Return "Data Source=" & ConfigurationManager.AppSettings("ServidorVencimentos") & "; Database=" & UserHelper.EscolaNomeBDGestRec & "; " & LoginTrunca & "; Integrated Security=false;"
            Else
                Return "Data Source=" & Verificar & "; Database=" & UserHelper.EscolaNomeBDGestRec & "; " & LoginTrunca & "; Integrated Security=false;"
            End If

        End Function


#Region "Carrega DadosUtilizador"

        ''' <summary>
        ''' Turns the user's membership roles into the UserHelper role flags and a display text such
        ''' as "Docente/Executivo", and loads the matching access profiles.
        ''' </summary>
        Public Shared Sub PreencheDadosUtilizador(ListaTipoUtilizador As String(), userName As String)

            Dim PessoalServices As New PessoalService

            ' The display text is cleared first, so roles from an earlier call are not appended
            ' again.
            UserHelper.TipoTipoUtilizadorPrograma = ""
            ' The personal and user ids and the name are looked up only for users that are not
            ' TipoUtilizadorProgramaInovar_Base.
            If Not UserHelper.TipoUtilizadorProgramaInovar_Base Then

                Dim user = Membership.GetUser(userName, False)

                ' When no association is found (Nothing), the ids and the name keep their previous
                ' values.
                Dim VerificaJaAssociado = PessoalServices.VerificaUtilizadorJaAssociado(InovarMembership.GetPkUtilizador(userName), userName, "")
                If Not VerificaJaAssociado Is Nothing Then
                    UserHelper.TipoIDUtilizadorProgramaPKPessoal = VerificaJaAssociado.PK_Pessoal
                    UserHelper.TipoIDUtilizadorProgramaPKUtilizador = VerificaJaAssociado.PK_Utilizador
                    ' A blank name is looked up again in the users database; if it is still blank,
                    ' the login name is used, so TipoUtilizadorProgramaNome is never left blank
                    ' here.
                    If Trim(VerificaJaAssociado.Nome_Utilizador) = "" Then
                        VerificaJaAssociado.Nome_Utilizador = PessoalServices.GetNomeUtilizador_BDUtilizadores(VerificaJaAssociado.PK_Utilizador)
                    End If
                    UserHelper.TipoUtilizadorProgramaNome = If(Trim(VerificaJaAssociado.Nome_Utilizador) = "", userName, VerificaJaAssociado.Nome_Utilizador)
                End If
            End If

            ' Every role flag is reset before the loop, so only the roles passed in this call are
            ' set.
            UserHelper.TipoUtilizadorProgramaAdministrador = False
            UserHelper.TipoUtilizadorProgramaProfessor = False
            UserHelper.TipoUtilizadorProgramaServicos = False
            UserHelper.TipoUtilizadorProgramaVencimentosGlobal = False
            UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente = False
            UserHelper.TipoUtilizadorProgramaExecutivo = False
            UserHelper.TipoUtilizadorProgramaConsulta = False

            'INTRODUZIDO AQUI EM 2021/06/15
            UserHelper.LPerfis_Acesso_ = UserHelper.AcessoMenuVM.DaListaAcessosSemFiltro().FindAll(Function(x) ListaTipoUtilizador.Contains(x.NomePerfil))
            'AQUI EM 2021/06/15

            For Each TipoUtilizador As String In ListaTipoUtilizador
                ' Roles are compared in upper case. The first four add their label and keep
                ' looping; the last three clear some flags and end the loop with Exit For, so
                ' roles listed after them are ignored.
                Select Case UCase(TipoUtilizador.ToString)
                    Case "DOCENTE"
                        UserHelper.TipoUtilizadorProgramaProfessor = True
                        If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                            UserHelper.TipoTipoUtilizadorPrograma = "Docente"
                        Else
                            UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Docente"
                        End If
                    Case "NÃO DOCENTE"
                        UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente = True
                        If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                            UserHelper.TipoTipoUtilizadorPrograma = "Não Docente"
                        Else
                            UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Não Docente"
                        End If

                    Case "EXECUTIVO"
                        UserHelper.TipoUtilizadorProgramaExecutivo = True
                        If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                            UserHelper.TipoTipoUtilizadorPrograma = "Executivo"
                        Else
                            UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Executivo"
                        End If
                    Case "CONSULTA"
                        UserHelper.TipoUtilizadorProgramaConsulta = True
                        If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                            UserHelper.TipoTipoUtilizadorPrograma = "Consulta"
                        Else
                            UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Consulta"
                        End If



                    ' Example: roles {"Docente", "Administrativo", "Supervisor"} set Professor and
                    ' Servicos to True and the text to "Docente/Administrativo"; the loop stops
                    ' here, so Supervisor is never checked and Administrador stays False.
                    Case "ADMINISTRATIVO"
                        ' Clearing these two flags means a Não Docente or Consulta role listed
                        ' earlier no longer counts once an Administrativo role is found.
                        UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente = False
                        UserHelper.TipoUtilizadorProgramaConsulta = False

                        UserHelper.TipoUtilizadorProgramaServicos = True
                        If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                            UserHelper.TipoTipoUtilizadorPrograma = "Administrativo"
                        Else
                            UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Administrativo"
                        End If
                        Exit For

                    Case "VENCIMENTOS GLOBAL"
                        UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente = False
                        UserHelper.TipoUtilizadorProgramaConsulta = False

                        UserHelper.TipoUtilizadorProgramaVencimentosGlobal = True
                        If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                            UserHelper.TipoTipoUtilizadorPrograma = "Vencimentos Global"
                        Else
                            UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Vencimentos Global"
                        End If
                        Exit For

                    ' Supervisor also clears Servicos and VencimentosGlobal, but those are set
                    ' only by branches that end the loop, so at this point they are still False
                    ' from the reset.
                    Case "SUPERVISOR"
                        UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente = False
                        UserHelper.TipoUtilizadorProgramaConsulta = False

                        UserHelper.TipoUtilizadorProgramaServicos = False
                        UserHelper.TipoUtilizadorProgramaVencimentosGlobal = False

                        UserHelper.TipoUtilizadorProgramaAdministrador = True
                        If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                            UserHelper.TipoTipoUtilizadorPrograma = "Supervisor"
                        Else
                            UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Supervisor"
                        End If
                        Exit For


                End Select
            Next

        End Sub

#End Region

#Region "Carrega Dados Config Faltas"

        ''' <summary>
        ''' Stores in UserHelper whether absences need executive authorisation, as UtilService reads
        ''' it from the config table.
        ''' </summary>
        Public Shared Sub PreencheDadosConfigFaltas()

            'Carrega Dados da tabela config
            Dim UtilService As New InovarServices.GLOBAL_.UtilService

            UserHelper.ConfigAutorizacaoFaltasExecutivo = UtilService.VerificaAutorizacaoFaltasExecutivo()


        End Sub

#End Region

#Region "ACESSO A PERFIS E MENUS"

        ''' <summary>
        ''' Must run before PreencheDadosUtilizador, because it creates UserHelper.AcessoMenuVM,
        ''' which that routine uses to filter profiles. It merges the database profiles, the default
        ''' accesses and the saved JSON list, writes the merged list back to JSON and stores it in
        ''' UserHelper.
        ''' </summary>
        Public Shared Sub CarregamentoInfoAcessosPorPerfil()

            Dim AcessoMenuVM As New InovarServices.DALDTOs.AcessoMenusViewModel
            UserHelper.AcessoMenuVM = AcessoMenuVM

            'Carrega perfis da base de dados para o dicionario.
            Dim Perfis = AcessoMenuVM.CarregaDcPerfis()

            'Le do ficheiro json pré existente
            Dim ListaAcessosJson = ModelPressistencePessoal.DesserializeModel()

            '---Tem obrigatoriamente que comparar todos os acessos por defeito com os acessos carregados de json---

            'Carrega lista de acessos criada no momento, em função dos perfis existentes
            Dim ListaPorDefeito = CarregarAcessosConfiguraveis()

            'reune as tres listas (defeito, da bd perfis e do json previo)--> Este método vai atualizar a bd ms não grava nada no json
            Dim ListaMasterAcessos = AcessoMenuVM.ReuneListadeAcessos(Perfis, ListaPorDefeito, ListaAcessosJson)


            'Função para gravar a lista criada anteriormente e serializar no json (Com base na lista de defeito.
            ModelPressistencePessoal.SerializeModel(ListaMasterAcessos)

            'Passar a lista de acessos por defeito para um objeto global, 
            'Pois é inserida por defeito nas bd de todos os portais ao fazer alterações no acesso.
            UserHelper.AcessoMenuVM.GuardaAcessosPorDefeitoNoVMParaTransporte(ListaPorDefeito)

            'Carrega na var de usuario após validação da logica de Updates, Inserts e Deletes
            UserHelper.LPerfis_Acesso_ = ListaMasterAcessos

        End Sub

        ''' <summary>
        ''' Builds one default access entry for each type that GetImplementors returns for
        ''' IConfigureAccess in the calling assembly, that is the assembly of the method that calls
        ''' this function.
        ''' </summary>
        Public Shared Function CarregarAcessosConfiguraveis() As List(Of DALDTOs.configuracaodeAcesso)

            Dim ListaDefaults As New List(Of DALDTOs.configuracaodeAcesso)

            For Each TipoAcesso In Assembly.GetCallingAssembly().GetImplementors(GetType(IConfigureAccess))

                ' Activator.CreateInstance needs a public parameterless constructor on each
                ' implementing type; a type without one makes this line throw.
                Dim Crt_IConfigureAccess = DirectCast(Activator.CreateInstance(TipoAcesso), IConfigureAccess)

                ' Entries are unique by the pair of NomeDescritivo and Grupo; when two types share
                ' a pair, only the first one found adds an entry.
                If Not ListaDefaults.Exists(Function(X) (X.DescSubMenu = Crt_IConfigureAccess.NomeDescritivo AndAlso X.DescMenuPai = Crt_IConfigureAccess.Grupo)) Then

                    'carrega Nome do menu e nome do submenu e grupo pelo acesso criado por defeito
                    ListaDefaults.Add(New InovarServices.DALDTOs.configuracaodeAcesso(0, Crt_IConfigureAccess.NomeDescritivo, 0, Crt_IConfigureAccess.Grupo, "", True, True, True, False, ""))

                    ' TryDispose runs only for instances whose entry was added, after their name
                    ' and group have been copied into the list.
                    Crt_IConfigureAccess.TryDispose()

                End If

            Next

            ' Returns an empty list when no implementing type is found.
            Return ListaDefaults

        End Function

#End Region

        ''' <summary>
        ''' Loads the policies through PoliticasController and replaces UserHelper.Politicas with
        ''' the result.
        ''' </summary>
        Public Shared Sub CarregaPoliticas()
            UserHelper.Politicas = New PoliticasController().LoadAndGetPoliticas()

        End Sub

        ''' <summary>
        ''' Reads school row 1 only to fill the name shown on the login page; if the row is missing,
        ''' NomeEscolaPaginaLogin is left unchanged.
        ''' </summary>
        Public Shared Sub CarregaDadosEscolaPaginaLogin()
            Dim EscolaDal As New DALPESSOAL.Escola(1)

            If EscolaDal.IsNew = False Then
                UserHelper.NomeEscolaPaginaLogin = EscolaDal.NomeEscolaImpressao
            End If
        End Sub

    End Class

End Namespace
