-- Tables the program's DAL classes (src/InovarDal) read and write, named as the files name them.
-- The later files add their own columns with ALTER TABLE ... ADD COLUMN IF NOT EXISTS.
USE Pessoal;

CREATE TABLE IF NOT EXISTS `Escola` (
  `PK_Escola` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `NomeEscola` VARCHAR(255) NULL,
  `NomeEscolaImpressao` VARCHAR(255) NULL,
  `MoradaEscola` VARCHAR(255) NULL,
  `Id_Codigo_Postal` INT NULL,
  `Fk_EscolaMISI` INT NULL,
  `CodigoEscolaMISI` VARCHAR(255) NULL,
  `Telefone` VARCHAR(255) NULL,
  `Telemovel` VARCHAR(255) NULL,
  `Fax` VARCHAR(255) NULL,
  `Email` VARCHAR(255) NULL,
  `Id_Distrito` INT NULL,
  `Id_Concelho` INT NULL,
  `Id_Freguesia` INT NULL,
  `Nc` VARCHAR(255) NULL,
  `Nib` VARCHAR(255) NULL,
  `Iban` VARCHAR(255) NULL,
  `Swift_Bic` VARCHAR(255) NULL,
  `CodigoServicoCPME` VARCHAR(255) NULL,
  `Fk_Dre` INT NULL,
  `LocalidadeImpressao` VARCHAR(255) NULL,
  `Codigo_Orgao` INT NULL,
  `Codigo_Orgao_Adm` INT NULL,
  `Pres_Cd` VARCHAR(255) NULL,
  `Sexo_Cd` VARCHAR(255) NULL,
  `Sexo_Sa` VARCHAR(255) NULL,
  `SexoTesoureiro` VARCHAR(255) NULL,
  `Chefe_Adm` VARCHAR(255) NULL,
  `Tesoureiro` VARCHAR(255) NULL,
  `EscolaMin` VARCHAR(255) NULL,
  `EscolaSE` VARCHAR(255) NULL,
  `EscolaCap` VARCHAR(255) NULL,
  `EscolaDiv` VARCHAR(255) NULL,
  `EscolaSub` VARCHAR(255) NULL,
  `CodigoSS` VARCHAR(255) NULL,
  `NumeroSS` VARCHAR(255) NULL,
  `CodigoCGA` INT NULL,
  `DescricaoCGA` VARCHAR(255) NULL,
  `NumGuiaCGA` VARCHAR(255) NULL,
  `ReferenciaTransfCGA` VARCHAR(255) NULL,
  `EmailParaVencimentos` VARCHAR(255) NULL,
  `DataPortaria` DATETIME NULL,
  `Data_Inicio_Actividade` DATETIME NULL,
  `EscolaPrivada` TINYINT(1) NULL,
  `PortariaEscola` TEXT NULL,
  `ObsPortaria` TEXT NULL,
  `Cod_Cliente` VARCHAR(255) NULL,
  `N_Alvara` VARCHAR(255) NULL,
  `NIFRepresentanteLegal` VARCHAR(255) NULL,
  `Fk_TipoContratoME` INT NULL
);

CREATE TABLE IF NOT EXISTS `Config` (
  `Pk_Config` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Smtp` VARCHAR(255) NULL,
  `LoginContaMail` VARCHAR(255) NULL,
  `PasswContaMail` VARCHAR(255) NULL,
  `PortaSMTP` VARCHAR(255) NULL,
  `AutenticacaoMail` TINYINT(1) NULL,
  `RemetenteAlternativoEmail` VARCHAR(255) NULL,
  `EmailResponderPara` VARCHAR(255) NULL,
  `UtilizaGestaoProcessos` TINYINT(1) NULL,
  `UtilizaGestaoProcessosVenc` TINYINT(1) NULL,
  `Fk_FuncResponsavelVenc` INT NULL,
  `WebServerSige3` VARCHAR(255) NULL,
  `PortalUnicardSIGE` VARCHAR(255) NULL,
  `EmailsParaComunicacaoFaltas` TEXT NULL,
  `MultiMoeda` TINYINT(1) NULL,
  `SiglaMultimoeda` VARCHAR(255) NULL,
  `DescricaoMultimoeda` VARCHAR(255) NULL,
  `DescricaoMultimoedaPlural` VARCHAR(255) NULL,
  `TrataNumDiasSSHorIncompletos` TINYINT(1) NULL,
  `Aniversario_EmailCC` VARCHAR(255) NULL,
  `Aniversario_Assunto` VARCHAR(255) NULL,
  `Aniversario_Texto` TEXT NULL,
  `EmailAniversarioConfigHora` TINYINT(1) NULL,
  `EmailAniversarioHoraEnvio` VARCHAR(255) NULL,
  `UsarEmailInstParaEnvio` TINYINT(1) NULL,
  `ExportaDadosParaSIGA` TINYINT(1) NULL,
  `EndPointSigaFaltas` VARCHAR(255) NULL,
  `LoginSigaFaltas` VARCHAR(255) NULL,
  `PasswSigaFaltas` VARCHAR(255) NULL,
  `ComunFaltaGestorSupervisor` TINYINT(1) NULL,
  `TipoTaxaIRSRetroativos` INT NULL,
  `TemposDoHorarioCompl22Horas` INT NULL
);

CREATE TABLE IF NOT EXISTS `Pessoal` (
  `PK_Pessoal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nome` VARCHAR(255) NULL,
  `Numproc` INT NULL,
  `Fk_TabelaUtilizadores` INT NULL,
  `Docente` VARCHAR(255) NULL,
  `ExportarParaMunicipio` TINYINT(1) NULL,
  `NumeroFuncionarioMunicipio` VARCHAR(255) NULL,
  `NumArquivo` VARCHAR(255) NULL,
  `Vinculo` INT NULL,
  `Indice` INT NULL,
  `Id_EstadoCivil` INT NULL,
  `Fk_TipoIdentificacao` INT NULL,
  `NumeroIdentificacao` VARCHAR(255) NULL,
  `Data_Emi` DATETIME NULL,
  `Data_Val` DATETIME NULL,
  `ValidadeTipoIdentNaoAplica` TINYINT(1) NULL,
  `Morada` VARCHAR(255) NULL,
  `Id_CodPostal` INT NULL,
  `Distrito` INT NULL,
  `Concelho` INT NULL,
  `Freguesia` INT NULL,
  `Telef` VARCHAR(255) NULL,
  `Telemovel` VARCHAR(255) NULL,
  `Email` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `Faltas` (
  `Pk_Falta` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Letra` VARCHAR(255) NULL,
  `Descr` VARCHAR(255) NULL,
  `Cor` VARCHAR(255) NULL,
  `Artigo` INT NULL,
  `DiasUteis` TINYINT(1) NULL,
  `Antigas` TINYINT(1) NULL,
  `CodME` INT NULL
);

CREATE TABLE IF NOT EXISTS `FaltasFuncionario` (
  `PK_FaltaFuncionario` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Id_Funcionario` INT NULL,
  `Id_Falta` INT NULL,
  `Data_Falta` DATETIME NULL,
  `Tempo` INT NULL,
  `FaltaSegDia` TINYINT(1) NULL,
  `Horas` DECIMAL(18,2) NULL,
  `MeioDia` TINYINT(1) NULL,
  `Deferido` TINYINT(1) NULL,
  `DataDeferido` DATETIME NULL,
  `InformServicos` TEXT NULL,
  `RectificarRegistoFalta` TINYINT(1) NULL,
  `FaltaComponenteLetiva` TINYINT(1) NULL,
  `Fk_ComunicacaoFalta` INT NULL
);

CREATE TABLE IF NOT EXISTS `ComunicacaoFalta` (
  `PK_ComunicacaoFalta` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Autorizacao` VARCHAR(255) NULL,
  `DataAutorizacao` DATETIME NULL,
  `ObservacoesAutorizacao` TEXT NULL,
  `DiaFalta` DATETIME NULL,
  `Tempos` INT NULL,
  `SegFaltaDia` TINYINT(1) NULL,
  `NumDias` INT NULL,
  `Observacoes` TEXT NULL,
  `EntregouPlano` TINYINT(1) NULL,
  `Horas` DECIMAL(18,2) NULL,
  `MeioDia` TINYINT(1) NULL
);

CREATE TABLE IF NOT EXISTS `Faltas_Desconta_TempoServico` (
  `Pk_FaltaDescontaTempoServico` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Falta` INT NULL,
  `Antig30Mais` TINYINT(1) NULL,
  `AntigTotal` TINYINT(1) NULL,
  `Prog30Mais` TINYINT(1) NULL,
  `ProgTotal` TINYINT(1) NULL,
  `Conc30Mais` TINYINT(1) NULL,
  `ConcTotal` TINYINT(1) NULL,
  `AposentTotal` TINYINT(1) NULL
);

CREATE TABLE IF NOT EXISTS `JustificacoesWeb` (
  `Pk_JustificacaoWeb` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Id_FaltaFuncionario` INT NULL,
  `Convencao` INT NULL,
  `NumConvencao` VARCHAR(255) NULL,
  `CedulaMedico` VARCHAR(255) NULL,
  `CentroSaudeCodigo` VARCHAR(255) NULL,
  `CentroSaudeDescricao` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `TabelaRubrica` (
  `Pk_TabelaRubrica` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `ClassificacaoEconomica` VARCHAR(255) NULL,
  `Designacao` VARCHAR(255) NULL,
  `CodigoInterno` VARCHAR(255) NULL,
  `TipoAbono` INT NULL,
  `Retroactivo` TINYINT(1) NULL,
  `Docente` TINYINT(1) NULL
);

CREATE TABLE IF NOT EXISTS `Orgao` (
  `Pk_Orgao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nome_Orgao` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `Sae` (
  `Pk_Sae` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nome_Sae` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `Dre` (
  `Pk_Dre` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Dre` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `Me_Distrito` (
  `Pk_MEDistrito` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Distrito` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `Descontos` (
  `PK_Desconto` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Desconto` VARCHAR(255) NULL,
  `Descricao` VARCHAR(255) NULL,
  `TipoDesconto` VARCHAR(255) NULL,
  `ValorDescontar` DECIMAL(18,2) NULL
);

CREATE TABLE IF NOT EXISTS `Me_Acesso` (
  `Pk_Me_Acesso` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `VinculoContinente` VARCHAR(255) NULL,
  `VinculoIlhas` VARCHAR(255) NULL,
  `Abreviatura` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `CodigosGrupo` (
  `PK_CodigoGrupo` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `CodGrupo` VARCHAR(255) NULL,
  `DescricaoGrupo` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `TabelaAvaliacaoDesempenho` (
  `PK_TabelaAvaliacaoDesempenho` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nota` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `PessoalTempoServico` (
  `PK_PessoalTempoServico` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `AnoDescricao` VARCHAR(255) NULL,
  `DataInicio` DATETIME NULL,
  `DataFim` DATETIME NULL
);

CREATE TABLE IF NOT EXISTS `PessoalTempoServicoFaltas` (
  `PK_PessoalTempoServicoFaltas` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalEscaloes` (
  `Pk_PessoalEscaloes` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `IDFuncionario` INT NULL,
  `DataAlteracao` DATETIME NULL,
  `DataPrevista` DATETIME NULL
);

CREATE TABLE IF NOT EXISTS `Escaloes` (
  `Pk_Escalao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalDescontos` (
  `Pk_PessoalDescontos` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalDescendentes` (
  `Pk_PessoalDescendentes` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalSubsidioFamiliar` (
  `Pk_PessoalSubsidioFamiliar` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `RegBioAccaoFormacao` (
  `Pk_RegBioAccaoFormacao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalHabilitacoes` (
  `Pk_PessoalHabilitacoes` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalEstagio` (
  `Pk_PessoalEstagio` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalAulasObservadas` (
  `Pk_PessoalAulasObservada` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalAvaliacaoDesempenho` (
  `Pk_PessoalAvalDesempenho` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS `PessoalAvalDesempenhoMobilizaEsc` (
  `Pk_PessoalAvalDesempenhoMobilizaEsc` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_PessoalAvalDesempenho` INT NULL,
  `MobilizaEscalao` INT NULL
);

USE Ident;

CREATE TABLE IF NOT EXISTS `Professor` (
  `Pk_Professor` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nome` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `LigacaoUtilizadorProfessor` (
  `Pk_LigacaoUtilizadorProfessor` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Utilizador` INT NULL,
  `Fk_Professor` INT NULL
);

USE Misi;

CREATE TABLE IF NOT EXISTS `T_Codigos_Postais` (
  `Id_Codigo_Postal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Codigo` VARCHAR(255) NULL,
  `CP3` VARCHAR(255) NULL,
  `Localidade` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `TipoContratoME_Misi` (
  `Pk_TipoContratoME` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Descricao` VARCHAR(255) NULL
);

USE Imagens;

CREATE TABLE IF NOT EXISTS `LogotiposRelatoriosPessoal` (
  `Pk_LogotiposRelatoriosPessoal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NULL,
  `LogotipoEscola` LONGBLOB NULL,
  `LogotipoEscolaDireita` TINYINT(1) NULL
);

CREATE TABLE IF NOT EXISTS `DocumentosPessoal` (
  `Pk_DocumentoPessoal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);

USE Pessoal;

-- Civil years and the school year of each; the active ones are the program's.
CREATE TABLE IF NOT EXISTS `VencimentosAnosCivis` (
  `PK_VencimentosAnosCivis` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `AnoCivil` INT NOT NULL,
  `AnoActivo` TINYINT(1) NOT NULL DEFAULT 0,
  `AnoLectivo` VARCHAR(9) NOT NULL,
  `AnoLectivoActivo` TINYINT(1) NOT NULL DEFAULT 0,
  UNIQUE KEY (`AnoCivil`)
);

-- Family allowance brackets of each year (DTOTabelaSubsidioFamiliar).
CREATE TABLE IF NOT EXISTS `TabelaSubsidioFamiliar` (
  `Pk_TabelaSubsidioFamiliar` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ano` INT NOT NULL,
  `Nome_Escalao` VARCHAR(10) NOT NULL,
  `Limite_Inferior` DECIMAL(18,2) NULL,
  `Limite_Superior` DECIMAL(18,2) NULL,
  `Ate12_Meses` DECIMAL(18,2) NULL,
  `Entre12e36Meses` DECIMAL(18,2) NULL,
  `Maior12_Meses` DECIMAL(18,2) NULL
);

-- Funds requests (api/reqfundos, MenuRequisicaoFundos, PE074); the later files add their columns.
CREATE TABLE IF NOT EXISTS `RequisicaoFundos` (
  `PK_RequisicaoFundos` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);
ALTER TABLE `RequisicaoFundos`
  ADD COLUMN IF NOT EXISTS `Ano_Requisicao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Mes_Requisicao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Numero_Requisicao` INT NULL,
  ADD COLUMN IF NOT EXISTS `FF_Requisicao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Valor_Requisicao` DECIMAL(18,2) NULL;
