-- The month's ADM file (MenuADM, JADM, JFicheiroADM): its header and its lines, as ADMService keeps them.
USE Pessoal;
CREATE TABLE IF NOT EXISTS `FicheiroADM` (
  `PK_FicheiroADM` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `Codigo_Servico` VARCHAR(6) NULL,
  `NIPC_Escola` VARCHAR(9) NULL,
  `Nome_Escola` VARCHAR(255) NULL,
  `Numero_Ficheiro` INT NOT NULL DEFAULT 1,
  `DataCriacao` DATETIME NOT NULL,
  `DataAlteracao` DATETIME NULL,
  `DataGeracao` DATETIME NULL,
  `Utilizador` VARCHAR(255) NULL,
  UNIQUE KEY `UQ_FicheiroADM` (`Fk_Escola`, `Ano`, `Mes`)
);
CREATE TABLE IF NOT EXISTS `FicheiroADMLinhas` (
  `PK_LinhaFicheiroADM` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FicheiroADM` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `Numero_Processo` INT NULL,
  `Nome_Beneficiario` VARCHAR(255) NULL,
  `NIF_Beneficiario` VARCHAR(9) NULL,
  `NISS_Beneficiario` VARCHAR(11) NULL,
  `NCGA_Beneficiario` VARCHAR(7) NULL,
  `NUB_Beneficiario` VARCHAR(9) NULL,
  `AnoMes_Reporte` VARCHAR(6) NULL,
  `Tipo_Movimento` VARCHAR(2) NULL,
  `Tipo_Transferencia` VARCHAR(2) NULL,
  `NIPC_Transferencia` VARCHAR(9) NULL,
  `Data_Transferencia` VARCHAR(10) NULL,
  `Fonte_Financiamento` VARCHAR(20) NULL,
  `Remun111_Valor` DOUBLE NULL, `Remun123_Valor` DOUBLE NULL, `Remun242_Valor` DOUBLE NULL, `Remuneracao_Final` DOUBLE NULL,
  `Desconto111_Valor` DOUBLE NULL, `Desconto123_Valor` DOUBLE NULL, `Desconto242_Valor` DOUBLE NULL, `Desconto_Final` DOUBLE NULL,
  `Taxa_Beneficiario` DOUBLE NULL,
  `AlteracaoManual` TINYINT(1) NOT NULL DEFAULT 0
);
-- JADM saves the NUB padded to 13 digits.
ALTER TABLE `FicheiroADMLinhas` MODIFY `NUB_Beneficiario` VARCHAR(13) NULL;
