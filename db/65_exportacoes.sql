-- The exports (Diversos » Exportação Dados): what the municipality, IGEFE and SEPA exports read and log.
-- Columns of tables that other files create are added as those files name them, so either file may come first.
USE Pessoal;

ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `Numero_Mecanografico` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Sexo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DataNascimento` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `NumContribuinte` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `IBAN` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `NumeroSS_DescontaCGA` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `AbonadoPorEstaEscola` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Data_CessacaoFuncao` DATETIME NULL;

ALTER TABLE `PessoalDescontos`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `Tipo_Desconto` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `AbreviaturaDesconto` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DescricaoDesconto` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `NumBeneficiario` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Valor_Percentagem` DOUBLE NULL;

ALTER TABLE `PessoalDescendentes`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `Nome_Descendente` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Sexo_Descendente` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Data_Nascimento` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Abono_Familia` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Filho_Deficiente` TINYINT(1) NULL;

-- When an absence went to the municipality in an absences file.
ALTER TABLE `FaltasFuncionario` ADD COLUMN IF NOT EXISTS `_DataEnvioMunicipio` DATETIME NULL;

-- The SS and CGA codes each absence type takes in the municipal absences file (JLigacaoFaltasLORRIRIA).
CREATE TABLE IF NOT EXISTS `LigacaoFaltasLORRIRIA` (
  `FK_Falta` INT NOT NULL PRIMARY KEY,
  `CodigoSS` VARCHAR(50) NULL,
  `CodigoCGA` VARCHAR(50) NULL
);

-- The school's codes for the payroll files (DadosEscolaService.DaDadosEscola).
ALTER TABLE `Escola`
  ADD COLUMN IF NOT EXISTS `DescricaoSS` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FicheiroDGT_Codigo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FicheiroDGT_Balcao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FicheiroDGT_ContaEmissora` VARCHAR(255) NULL;

-- The month's bank transfer file (BancosService.DaFicheiroBanco) and its lines.
CREATE TABLE IF NOT EXISTS `FicheiroBanco` (
  `PK_FicheiroBanco` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `Ano_Ficheiro` INT NOT NULL,
  `Mes_Ficheiro` INT NOT NULL,
  `NIB_Escola` VARCHAR(50) NULL,
  `IBAN_Escola` VARCHAR(50) NULL,
  `SWIFT_Escola` VARCHAR(20) NULL,
  `Referencia_Escola` VARCHAR(255) NULL,
  `Data_Transferencia` DATETIME NULL
);

CREATE TABLE IF NOT EXISTS `LinhaFicheiroBanco` (
  `PK_LinhaFicheiro` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FicheiroBanco` INT NOT NULL,
  `FK_Pessoal` INT NULL,
  `Numero_Processo` INT NULL,
  `Nome_Funcionario` VARCHAR(255) NULL,
  `NIB_Funcionario` VARCHAR(50) NULL,
  `_IBANFuncionario` VARCHAR(50) NULL,
  `_BICSWIFTFuncionario` VARCHAR(20) NULL,
  `Codigo_Banco` VARCHAR(20) NULL,
  `Nome_Banco` VARCHAR(255) NULL,
  `Fonte_Financiamento` INT NULL,
  `Valor_Abonos` DOUBLE NULL, `Valor_Descontos` DOUBLE NULL, `Valor_Receber` DOUBLE NULL,
  `Valor_111Abonos` DOUBLE NULL, `Valor_111Descontos` DOUBLE NULL, `Valor_111Receber` DOUBLE NULL,
  `Valor_123Abonos` DOUBLE NULL, `Valor_123Descontos` DOUBLE NULL, `Valor_123Receber` DOUBLE NULL,
  `Valor_242Abonos` DOUBLE NULL, `Valor_242Descontos` DOUBLE NULL, `Valor_242Receber` DOUBLE NULL
);

-- The DGT file numbers of a school's month.
CREATE TABLE IF NOT EXISTS `NumeroFicheiroDGT` (
  `PK_NumeroFicheiroDGT` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `Numero` VARCHAR(50) NOT NULL,
  `UtilizadorLog` VARCHAR(255) NULL
);

-- IGEFE SEPA exports (FicheiroSepaIGEFEService): one row per export of a month, one log row per FF file saved or sent.
CREATE TABLE IF NOT EXISTS `ExportacaoIGEFESepa` (
  `PK_ExportacaoIGEFESepa` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `CodigoEscola` VARCHAR(50) NULL,
  `DataExportacao` DATETIME NULL,
  `UtilizadorLog` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `ExportacaoIGEFESepaLOG` (
  `PK_ExportacaoIGEFESepaLOG` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_ExportacaoIGEFESepa` INT NOT NULL,
  `Iban` VARCHAR(50) NULL,
  `Swift` VARCHAR(20) NULL,
  `Referencia` VARCHAR(255) NULL,
  `DataRD` DATETIME NULL,
  `VersaoSoftware` VARCHAR(100) NULL,
  `EnviouFicheiro` TINYINT(1) NOT NULL DEFAULT 0,
  `EnvioSucesso` TINYINT(1) NOT NULL DEFAULT 0,
  `RelatorioErros` LONGBLOB NULL,
  `RelatorioEnvio` TEXT NULL,
  `Ficheiro` LONGBLOB NULL,
  `NomeFicheiro` VARCHAR(255) NULL,
  `EnderecoIP` VARCHAR(100) NULL,
  `Utilizador` VARCHAR(255) NULL,
  `UtilizadorLog` VARCHAR(255) NULL,
  `FF` VARCHAR(20) NULL,
  `DataEnvio` DATETIME NULL
);

-- Sends of absences to the municipality's SIGA (PessoalMunicipiosService, WebAPI.Send_FaltasPessoal).
CREATE TABLE IF NOT EXISTS `LogMunicipioExpFaltas` (
  `PK_LogMunicipioExpFaltas` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ano` INT NOT NULL,
  `DataEnvio` DATETIME NOT NULL,
  `Ficheiro` LONGBLOB NULL,
  `NomeFicheiro` VARCHAR(255) NULL,
  `Sucesso` TINYINT(1) NOT NULL DEFAULT 0,
  `Erros` TEXT NULL,
  `UtilizadorLog` VARCHAR(255) NULL,
  `BaseUrl` VARCHAR(500) NULL
);

CREATE TABLE IF NOT EXISTS `LogFaltasEnviadasSIGA` (
  `PK_LogFaltasEnviadasSIGA` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_LogMunicipioExpFaltas` INT NOT NULL,
  `FKFaltaFuncionario` INT NOT NULL,
  `DataFalta` DATE NULL,
  `Sucesso` TINYINT(1) NOT NULL DEFAULT 0,
  `Info` TEXT NULL,
  `ComAnexo` TINYINT(1) NOT NULL DEFAULT 0,
  `Apagada` TINYINT(1) NOT NULL DEFAULT 0,
  `FK_LogApagada` INT NULL
);

CREATE TABLE IF NOT EXISTS `LogAnexosPosterioresSIGA` (
  `PK_LogAnexosPosterioresSIGA` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_LogMunicipioExpFaltas` INT NOT NULL,
  `FKFaltaFuncionario` INT NOT NULL
);

-- The absence an attachment justifies (sent to SIGA with it).
ALTER TABLE `AnexoFalta` ADD COLUMN IF NOT EXISTS `Fk_FaltaFuncionario` INT NULL;

-- IGEFE staff exports (IGEFEService, AgregadorExportacaoPessoalIgefe) and the school's GesEdu sign-in.
ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `_ExportarParaIGEFE` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Vinculo` INT NULL;
ALTER TABLE `PessoalTempoServico` ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL;
ALTER TABLE `Config`
  ADD COLUMN IF NOT EXISTS `LoginGesEdu` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `SenhaGesEdu` VARCHAR(255) NULL;

CREATE TABLE IF NOT EXISTS `ExportacaoIGEFE` (
  `PK_ExportacaoIGEFE` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `CodigoEscola` VARCHAR(50) NULL,
  `DataExportacao` DATETIME NULL,
  `UtilizadorLog` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `ExportacaoIGEFELOG` (
  `PK_ExportacaoIGEFELOG` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_ExportacaoIGEFE` INT NOT NULL,
  `Data` DATETIME NOT NULL,
  `VersaoSoftware` VARCHAR(100) NULL,
  `EnviouFicheiro` TINYINT(1) NOT NULL DEFAULT 0,
  `EnvioSucesso` TINYINT(1) NOT NULL DEFAULT 0,
  `RelatorioErros` LONGBLOB NULL,
  `RelatorioEnvio` TEXT NULL,
  `Ficheiro` LONGBLOB NULL,
  `NomeFicheiro` VARCHAR(255) NULL,
  `EnderecoIP` VARCHAR(100) NULL,
  `Utilizador` VARCHAR(255) NULL,
  `UtilizadorLog` VARCHAR(255) NULL,
  `CodigoEscola` VARCHAR(50) NULL
);

CREATE TABLE IF NOT EXISTS `ExportacaoIGEFELOGPessoal` (
  `PK_ExportacaoIGEFELOGPessoal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_ExportacaoIGEFELOG` INT NOT NULL,
  `FKPessoal` INT NOT NULL,
  `Processo` INT NULL,
  `Nome` VARCHAR(255) NULL,
  `Docente` TINYINT(1) NOT NULL DEFAULT 0,
  `CodUO` VARCHAR(50) NULL,
  `FichPessoal` TINYINT(1) NOT NULL DEFAULT 0,
  `FichFaltas` TINYINT(1) NOT NULL DEFAULT 0,
  `FichVencimentos` TINYINT(1) NOT NULL DEFAULT 0,
  `FichTempoServico` TINYINT(1) NOT NULL DEFAULT 0,
  `FichCessacao` TINYINT(1) NOT NULL DEFAULT 0
);

-- The React project (PessoalReactService): the school's axes, the staff of each axis with their monthly hours, the FSE03 cost lines
-- and the general accounting accounts they are charged to (the school's own list).
ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `DescontoEntidade_CGA` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `DescontoEntidade_SS` DOUBLE NULL;

CREATE TABLE IF NOT EXISTS `ReactEixo` (
  `PK_ReactEixo` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `Descricao` VARCHAR(255) NOT NULL
);

CREATE TABLE IF NOT EXISTS `PessoalReact` (
  `PK_PessoalReact` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `AnoLetivo` INT NOT NULL,
  `FK_ReactEixo` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `TotalHoras` DOUBLE NOT NULL DEFAULT 0,
  `Setembro` DOUBLE NOT NULL DEFAULT 0, `Outubro` DOUBLE NOT NULL DEFAULT 0, `Novembro` DOUBLE NOT NULL DEFAULT 0, `Dezembro` DOUBLE NOT NULL DEFAULT 0,
  `Janeiro` DOUBLE NOT NULL DEFAULT 0, `Fevereiro` DOUBLE NOT NULL DEFAULT 0, `Marco` DOUBLE NOT NULL DEFAULT 0, `Abril` DOUBLE NOT NULL DEFAULT 0,
  `Maio` DOUBLE NOT NULL DEFAULT 0, `Junho` DOUBLE NOT NULL DEFAULT 0, `Julho` DOUBLE NOT NULL DEFAULT 0, `Agosto` DOUBLE NOT NULL DEFAULT 0,
  `DataAlteracao` DATETIME NULL,
  `UtilizadorLog` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `PessoalReactFSE03` (
  `PK_PessoalReactFSE03` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_ReactEixo` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `Vencimento` DOUBLE NULL, `TaxaSSCGA` DOUBLE NULL, `ValorSSCGA` DOUBLE NULL,
  `SubRefeicaoDia` DOUBLE NULL, `SubRefeicaoNumDias` INT NULL, `SubRefeicaoTotal` DOUBLE NULL,
  `HorasVencimento` DOUBLE NULL, `CHPOPH` DOUBLE NULL, `HorasMensais` DOUBLE NULL, `TotalImputado` DOUBLE NULL,
  `Tipo` VARCHAR(100) NULL, `ContaContabGeral` VARCHAR(50) NULL, `NumLancContabGeral` VARCHAR(50) NULL,
  `NDocComprovDespesa` VARCHAR(50) NULL, `DataDocComprovDespesa` VARCHAR(20) NULL, `TipoDocDespesa` VARCHAR(100) NULL,
  `NDocComprovPagamento` VARCHAR(50) NULL, `DataComprovPagamento` VARCHAR(20) NULL, `TipoDocPagamento` VARCHAR(100) NULL,
  `DataAlteracao` DATETIME NULL,
  `UtilizadorLog` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `ReactContasContab` (
  `Conta` VARCHAR(50) NOT NULL PRIMARY KEY,
  `Descricao` VARCHAR(255) NULL,
  `Tipo` VARCHAR(100) NULL
);

-- The staff files sent to MISI (MenuMISI's log rows).
CREATE TABLE IF NOT EXISTS `ExportacaoMISILOG` (
  `PK_ExportacaoMISILOG` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ano` INT NOT NULL,
  `DataEnvio` DATETIME NOT NULL,
  `VersaoSoftware` VARCHAR(100) NULL,
  `EnviouFicheiro` TINYINT(1) NOT NULL DEFAULT 0,
  `EnvioSucesso` TINYINT(1) NOT NULL DEFAULT 0,
  `RelatorioEnvio` TEXT NULL,
  `ErrosPDF` LONGBLOB NULL,
  `Ficheiro` LONGBLOB NULL,
  `NomeFicheiro` VARCHAR(255) NULL,
  `Utilizador` VARCHAR(255) NULL,
  `EnderecoIP` VARCHAR(100) NULL
);
