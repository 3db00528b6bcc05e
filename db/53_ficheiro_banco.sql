-- The month's bank file (MenuBanco), as db/65_exportacoes.sql makes it (this file loads first), and when it was made, changed and last turned into a bank file, and by whom.
USE Pessoal;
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
ALTER TABLE `FicheiroBanco`
  ADD COLUMN IF NOT EXISTS `DataCriacao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `DataAlteracao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `DataGeracao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `DescricaoGeracao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Utilizador` VARCHAR(255) NULL;

-- Its lines: a worker paid from two funding sources has "111/242" as his source.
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
ALTER TABLE `LinhaFicheiroBanco` MODIFY COLUMN `Fonte_Financiamento` VARCHAR(50) NULL;
