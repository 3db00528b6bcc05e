-- The reports (ImpressoesService): the staff columns they read, named as the staff record names them, and
-- the data-protection access log the report screens write (InovarServices.RGPD_Helper).
USE Pessoal;

ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `NumContribuinte` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FK_CodigoGrupo` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_EscolaLecciona` INT NULL,
  ADD COLUMN IF NOT EXISTS `EscolaExerce_Agrupamento` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Escalao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Data_CessacaoFuncao` DATETIME NULL;


USE RGPD;

CREATE TABLE IF NOT EXISTS `RGPD_Log` (
  `PK_RGPD_Log` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Data` DATETIME NOT NULL,
  `IP` VARCHAR(255) NULL,
  `Modulo` VARCHAR(255) NULL,
  `Vista` VARCHAR(255) NULL,
  `QuemConsulta` VARCHAR(500) NULL,
  `PKQuemConsulta` INT NULL,
  `TitularesDados` TEXT NULL,
  `PKsTitulares` TEXT NULL,
  `Detalhes` TEXT NULL
);

USE Pessoal;
ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `DataNascimento` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_InicioContrato` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_TermoContrato` DATETIME NULL;
ALTER TABLE `Me_Acesso` ADD COLUMN IF NOT EXISTS `DoQuadro` TINYINT(1) NOT NULL DEFAULT 0;

USE Pessoal;
ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `DataNascimento` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_InicioContrato` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_TermoContrato` DATETIME NULL;
ALTER TABLE `Me_Acesso` ADD COLUMN IF NOT EXISTS `DoQuadro` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `DataEntradaEscola` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_EntradaFuncaoPublica` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Substituicao_Temporaria` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `NomeDocente_Substituicao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Inicio_Substituicao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Fim_Substituicao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `FK_FuncionarioResponsavel` INT NULL;
