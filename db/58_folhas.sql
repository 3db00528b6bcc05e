USE Pessoal;
-- Payroll sheets (MenuFolhas): the contract type a computed sheet comes from (-1 for the others), whether the
-- user added it by hand, whether it was imported, and when it was created and last changed.
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `FK_Vinculo` INT NOT NULL DEFAULT -1;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `RegistoManual` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `Importada` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `DataCriacao` DATETIME NULL;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `DataAlteracao` DATETIME NULL;
-- An employer's social security sheet whose value the SS file corrected.
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `CorrigidaFicheiroSS` TINYINT(1) NOT NULL DEFAULT 0;

-- A multi-currency school's bank file line: the worker's NIF and the currency paid in.
ALTER TABLE `LinhaFicheiroBanco` ADD COLUMN IF NOT EXISTS `NIF_Funcionario` VARCHAR(50) NULL;
ALTER TABLE `LinhaFicheiroBanco` ADD COLUMN IF NOT EXISTS `Moeda` VARCHAR(20) NULL;

-- A multi-currency month's processing (JProcessarMultiMoeda): the exchange rate's date, and each salary's split of its base pay
-- and family allowance between euros and the other currency, with the base pay it was worked on.
CREATE TABLE IF NOT EXISTS `VencimentosMultiMoeda` (
  `PK_MultiMoeda` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL, `Ano` INT NOT NULL, `Mes` INT NOT NULL,
  `DataTaxaCambio` DATE NULL, `DataCriacao` DATETIME NULL, `DataAlteracao` DATETIME NULL, `Utilizador` VARCHAR(255) NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);
CREATE TABLE IF NOT EXISTS `VencimentosMultiMoedaLinhas` (
  `PK_MultiMoedaLinha` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_MultiMoeda` INT NOT NULL, `FK_Vencimento` INT NOT NULL,
  `VencimentoBase` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `ValorReferencia` DECIMAL(18,2) NOT NULL DEFAULT 0, `ValorReferenciaTipo` VARCHAR(1) NULL,
  `ValorReferenciaSFN` DECIMAL(18,2) NOT NULL DEFAULT 0, `ValorReferenciaTipoSFN` VARCHAR(1) NULL,
  `ValorVencimentoEuro` DECIMAL(18,2) NOT NULL DEFAULT 0, `ValorVencimentoOutraMoeda` DECIMAL(18,2) NOT NULL DEFAULT 0
);

-- Amounts added by hand to a sheet's rubric for staff whose salary does not carry it (JRelFuncFolhas, JFuncionariosVenc).
CREATE TABLE IF NOT EXISTS `FolhasVencDescrRubricasExtra` (
  `PK_FolhaVencDescrRubrExtra` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FolhaVencDescrRubricas` INT NOT NULL, `FK_Abono` INT NULL, `FK_Vencimento` INT NOT NULL,
  `Valor` DECIMAL(18,2) NOT NULL DEFAULT 0, `Utilizador` VARCHAR(255) NULL, `DataAlteracao` DATETIME NULL
);

-- The rubrics of the employer's sheets (EntidadePatronal_CGA, _SS, _ADSE), which saving the month's sheets makes from the employer's share
-- of the salaries' CGA, social security and ADSE deductions; found by their internal code.
INSERT INTO `TabelaRubrica` (`ClassificacaoEconomica`, `Designacao`, `CodigoInterno`)
SELECT n.c, n.d, n.i FROM (SELECT '01.03.05' AS c, 'Contribuições para a CGA (entidade patronal)' AS d, 'EPCGA' AS i
  UNION ALL SELECT '01.03.05', 'Contribuições para a Segurança Social (entidade patronal)', 'EPSS'
  UNION ALL SELECT '01.03.01', 'Encargos com a saúde - ADSE (entidade patronal)', 'EPADSE') n
WHERE NOT EXISTS (SELECT 1 FROM `TabelaRubrica` t WHERE t.`CodigoInterno` = n.i);
