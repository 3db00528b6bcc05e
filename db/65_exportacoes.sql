-- The exports (Diversos » Exportação Dados): what the municipality, IGEFE and SEPA exports read and log.
-- Columns of other parts' tables are added as those parts name them, so either file may come first.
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
