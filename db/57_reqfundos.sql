-- Funds requests (MenuRequisicaoFundos): the request's rubric lines, the funds application plan,
-- the signed attachment and the summary's payments.
USE Pessoal;

ALTER TABLE `RequisicaoFundos`
  ADD COLUMN IF NOT EXISTS `FK_Escola` INT NULL,
  ADD COLUMN IF NOT EXISTS `Data_Log` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Utilizador` VARCHAR(255) NULL;

CREATE TABLE IF NOT EXISTS `RequisicaoFundos_Rubricas` (
  `PK_RequisicaoFundos_Rubrica` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_RequisicaoFundos` INT NOT NULL,
  `FK_Rubrica` INT NULL, `Sigla_Rubrica` VARCHAR(255) NULL,
  `FK_FolhasVencimentosDescricaoRubricas` INT NOT NULL DEFAULT 0,
  `Valor_Activ190` DECIMAL(18,2) NOT NULL DEFAULT 0, `Valor_Activ191` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Valor_Activ192` DECIMAL(18,2) NOT NULL DEFAULT 0, `Valor_Activ197` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Valor_Activ198` DECIMAL(18,2) NOT NULL DEFAULT 0, `Valor_Activ199` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Valor_Activ957` DECIMAL(18,2) NOT NULL DEFAULT 0, `Valor_Activ519` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Valor_Folhas` DECIMAL(18,2) NOT NULL DEFAULT 0, `Saldo_Anterior` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Data_Pagamento` DATETIME NULL
);

CREATE TABLE IF NOT EXISTS `PlanoAplicacaoVerbas` (
  `PK_PlanoAplicacaoVerbas` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NULL, `Ano` INT NULL, `Mes` INT NULL, `FF` INT NULL
);

CREATE TABLE IF NOT EXISTS `PlanoAplicacaoVerbas_Rubricas` (
  `PK_PlanoAplicacaoVerbasRubrica` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PlanoAplicacaoVerbas` INT NOT NULL,
  `FK_Rubrica` INT NULL, `Sigla_Rubrica` VARCHAR(255) NULL,
  `Requisitado_Acumulado` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Dispendido_Acumulado` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Encargos_Mes` DECIMAL(18,2) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `RequisicaoFundos_Anexo` (
  `PK_RequisicaoFundos_Anexo` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_RequisicaoFundos` INT NOT NULL,
  `Nome_Ficheiro` VARCHAR(255) NULL,
  `Ficheiro` LONGBLOB NULL
);

CREATE TABLE IF NOT EXISTS `RequisicaoFundos_Resumo` (
  `PK_RequisicaoFundos_Resumo` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_RequisicaoFundos` INT NOT NULL,
  `Legenda` VARCHAR(255) NULL,
  `Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Data_Pagamento` DATETIME NULL
);

CREATE TABLE IF NOT EXISTS `RequisicaoFundos_Log` (
  `PK_RequisicaoFundos_Log` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NULL, `Ano` INT NULL, `Mes` INT NULL, `FF` INT NULL,
  `Tipo_Log` VARCHAR(255) NULL, `Data_Log` DATETIME NULL,
  `Nome_Utilizador` VARCHAR(255) NULL, `Endereco_IP` VARCHAR(255) NULL
);

ALTER TABLE `NotasReceita` ADD COLUMN IF NOT EXISTS `NumeroGuia` VARCHAR(50) NULL;

-- Rubrics of the old salary table, which no longer exist from July 2025 on.
ALTER TABLE `TabelaRubrica` ADD COLUMN IF NOT EXISTS `Extinta_Julho2025` TINYINT(1) NOT NULL DEFAULT 0;
