Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The school's settings (the row of Config), the birthday e-mail's attachment and the IRS rate types for back pay.</summary>
    Partial Public Class ConfiguracoesService

        ''' <summary>Saves the settings of MenuConfiguracoes into the Config row pkConfig (created when missing); a change of the IRS back-pay rate type is logged (JLogAlteracoesConfig).</summary>
        Public Sub GravaConfiguracoes(pkConfig As Integer, smtp As String, loginSMTP As String, passwSMTP As String, portaSMTP As String,
                                      ssl As Boolean, gestaoProcessos As Boolean, gestaoProcessosVenc As Boolean, fkResponsavelVenc As Integer,
                                      webServiceSIGE3 As String, utilizadorLog As String, emailsComunicacaoFaltas As String,
                                      trataDiasSSHorIncompletos As Boolean, nomeAmigavel As String, portalUnicard As String,
                                      aniversarioBCC As String, aniversarioAssunto As String, aniversarioTexto As String, anexoEmail As String,
                                      usarEmailInstitucional As Boolean, exportaSIGA As Boolean, endPointSIGA As String, loginSIGA As String,
                                      passwSIGA As String, comunFaltaGestorSupervisor As Boolean, aniversarioConfigHora As Boolean,
                                      aniversarioHora As String, tipoTaxaIRSRetroativos As Integer, responderPara As String, temposEmDias As Integer)
            ' Loads the Config row with key pkConfig. When no such row is found the object reports
            ' IsNew, and the next line sets its key explicitly, so the save creates the row under
            ' pkConfig.
            Dim c As New InovarDal.DALPESSOAL.Config(pkConfig)
            If c.IsNew Then c.SetColumnValue(InovarDal.DALPESSOAL.Config.Columns.Pk_Config, pkConfig)
            ' Server, login, port, address and SIGA fields are trimmed before storing. The
            ' passwords and the birthday subject and text are stored exactly as given, so any
            ' spaces around them are kept.
            c.Smtp = Trim(smtp)
            c.LoginContaMail = Trim(loginSMTP)
            c.PasswContaMail = passwSMTP
            c.PortaSMTP = Trim(portaSMTP)
            c.AutenticacaoMail = ssl
            c.UtilizaGestaoProcessos = gestaoProcessos
            c.UtilizaGestaoProcessosVenc = gestaoProcessosVenc
            c.Fk_FuncResponsavelVenc = fkResponsavelVenc
            c.WebServerSige3 = webServiceSIGE3
            c.EmailsParaComunicacaoFaltas = Trim(emailsComunicacaoFaltas)
            c.TrataNumDiasSSHorIncompletos = trataDiasSSHorIncompletos
            c.RemetenteAlternativoEmail = Trim(nomeAmigavel)
            c.PortalUnicardSIGE = Trim(portalUnicard)
            c.Aniversario_EmailCC = Trim(aniversarioBCC)
            c.Aniversario_Assunto = aniversarioAssunto
            c.Aniversario_Texto = aniversarioTexto
            c.UsarEmailInstParaEnvio = usarEmailInstitucional
            c.ExportaDadosParaSIGA = exportaSIGA
            c.EndPointSigaFaltas = Trim(endPointSIGA)
            c.LoginSigaFaltas = Trim(loginSIGA)
            c.PasswSigaFaltas = passwSIGA
            c.ComunFaltaGestorSupervisor = comunFaltaGestorSupervisor
            c.EmailAniversarioConfigHora = aniversarioConfigHora
            c.EmailAniversarioHoraEnvio = aniversarioHora
            ' This check runs before the new rate type is assigned below, so
            ' c.TipoTaxaIRSRetroativos still holds the stored value; if the assignment moved above
            ' it, no change would ever be logged. The log row goes in through its own SQL.X before
            ' c.Save runs. An unset stored value is logged as empty text; for example, a change
            ' from 2 to 3 writes ValorAnterior "2" and ValorNovo "3".
            If c.TipoTaxaIRSRetroativos <> tipoTaxaIRSRetroativos Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ConfigLogAlteracoes (Chave, ValorAnterior, ValorNovo, Utilizador, Data) VALUES ('TIPO_TAXA_IRS_RETROATIVOS', @a, @n, @u, NOW())",
                      SQL.Parameter("a", If(c.TipoTaxaIRSRetroativosHasValue, CStr(c.TipoTaxaIRSRetroativos), "")), SQL.Parameter("n", CStr(tipoTaxaIRSRetroativos)), SQL.Parameter("u", utilizadorLog))
            End If
            ' Assigned only after the comparison above, so the log sees the old value.
            c.TipoTaxaIRSRetroativos = tipoTaxaIRSRetroativos
            c.EmailResponderPara = Trim(responderPara)
            c.TemposDoHorarioCompl22Horas = temposEmDias
            ' Every field set above, new row or update, is written in this single save, under
            ' utilizadorLog.
            c.Save(utilizadorLog)
        End Sub

        ''' <summary>The IRS rate types for back pay (TiposTaxaIRSRetroativos), key → description, in key order.</summary>
        Public Function GetConfigTiposTaxasParaIRSRetroativos() As Dictionary(Of Integer, String)
            ' Each key maps to its description. Assigning through the indexer means a repeated key
            ' would overwrite rather than throw.
            Dim d As New Dictionary(Of Integer, String)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TipoTaxa, Descricao FROM TiposTaxaIRSRetroativos ORDER BY Pk_TipoTaxa").Rows
                ' Descricao must not be NULL here, because CStr of a database null throws.
                d(CInt(r(0))) = CStr(r(1))
            Next
            Return d
        End Function

        ''' <summary>The birthday e-mail's attachment (ConfigAnexoEmail); an empty one when none is saved.</summary>
        Public Function GetDadosAnexoEmail() As DALDTOs.DTOAnexoEmail
            ' Only the row with the lowest key is read. SaveAnexoEmail clears the table before
            ' inserting, so normally there is at most one row.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_AnexoEmail, Nome_Anexo, Anexo FROM ConfigAnexoEmail ORDER BY Pk_AnexoEmail LIMIT 1")
            ' No saved attachment gives a DTO from the parameterless constructor rather than
            ' Nothing, so callers need no null check.
            If dt.Rows.Count = 0 Then Return New DALDTOs.DTOAnexoEmail()
            Dim r = dt.Rows(0)
            ' A NULL name becomes empty text and NULL content becomes Nothing. The second
            ' constructor argument is always passed as 0 here.
            Return New DALDTOs.DTOAnexoEmail(CInt(r(0)), 0, If(IsDBNull(r(1)), "", CStr(r(1))), If(IsDBNull(r(2)), Nothing, CType(r(2), Byte())))
        End Function

        ''' <summary>Replaces the birthday e-mail's attachment.</summary>
        Public Sub SaveAnexoEmail(anexo As Byte(), nome As String, utilizadorLog As String)
            ' The delete and the insert go in one command, so after it the table holds only this
            ' attachment together with who changed it and when.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ConfigAnexoEmail; INSERT INTO ConfigAnexoEmail (Nome_Anexo, Anexo, Utilizador, DataAlteracao) VALUES (@n, @a, @u, NOW())",
                  SQL.Parameter("n", nome), SQL.Parameter("a", anexo), SQL.Parameter("u", utilizadorLog))
        End Sub

        ''' <summary>Removes the birthday e-mail's attachment.</summary>
        Public Sub DeleteAnexoEmail(utilizadorLog As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ConfigAnexoEmail")
        End Sub

    End Class

End Namespace
