-- Staff transfers between schools (TransferenciaDePessoal): records sent and records asked for.
USE Pessoal;

CREATE TABLE IF NOT EXISTS `TransferenciasPessoal` (
  `PK` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Enviado` TINYINT(1) NOT NULL,
  `CodMISI` VARCHAR(20) NULL,
  `NomeEscola` VARCHAR(255) NULL,
  `FK_Pessoal` INT NULL,
  `Nome` VARCHAR(255) NULL,
  `Observacoes` TEXT NULL,
  `Ficheiro` LONGBLOB NULL,
  `Data` DATETIME NULL,
  `LogUser` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `PedidosTransferenciaPessoal` (
  `PK` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Enviado` TINYINT(1) NOT NULL,
  `CodMISI` VARCHAR(20) NULL,
  `NomeEscola` VARCHAR(255) NULL,
  `NIF` VARCHAR(20) NULL,
  `Texto` TEXT NULL,
  `Data` DATETIME NULL,
  `LogUser` VARCHAR(255) NULL
);

-- Career progression (TabProgCarreira): the staff listed for progression and their new pay position.
CREATE TABLE IF NOT EXISTS `ProgressaoCarreira` (
  `FK_Pessoal` INT NOT NULL PRIMARY KEY,
  `IDEscola` INT NOT NULL,
  `AtivoParaVencimento` TINYINT(1) NOT NULL,
  `NovoIndice` INT NULL,
  `NovoVencimentoBase` DECIMAL(18,2) NULL,
  `NovaDataEscalao` DATE NULL,
  `DataGravacao` DATETIME NULL,
  `LogUser` VARCHAR(255) NULL
);

-- Print groups of a report (JGrupoImpressao): the salary keys printed together.
CREATE TABLE IF NOT EXISTS `GruposImpressao` (
  `PK_GrupoImpressao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `CodigoReport` VARCHAR(20) NOT NULL,
  `NomeGrupo` VARCHAR(255) NOT NULL,
  `Observacoes` TEXT NULL,
  `Registos` TEXT NULL,
  `LogUser` VARCHAR(255) NULL
);
