-- Payroll output files (Vencimentos menu): the social security file of each month, built from the
-- saved salaries' social security deductions, with its lines (one per worker, nature and reference
-- month); edited lines keep their changes until the file is recalculated.
USE Pessoal;

CREATE TABLE IF NOT EXISTS `FicheiroSS` (
  `PK_FicheiroSS` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `DataCriacao` DATETIME NOT NULL,
  `DataAlteracao` DATETIME NULL,
  `DataGeracao` DATETIME NULL,
  `Utilizador` VARCHAR(255) NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);

CREATE TABLE IF NOT EXISTS `FicheiroSSLinhas` (
  `PK_LinhaFicheiroSS` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FicheiroSS` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `Numero_Processo` INT NULL,
  `Nome_Beneficiario` VARCHAR(255) NULL,
  `Numero_SS` VARCHAR(20) NULL,
  `Data_Nascimento` VARCHAR(10) NULL,
  `AnoMes_Referencia` VARCHAR(6) NULL,
  `Sigla_NaturezaRemun` VARCHAR(5) NULL,
  `Descricao_NaturezaRemun` VARCHAR(255) NULL,
  `Sinal_Remuneracao` VARCHAR(1) NULL,
  `Numero_Dias` INT NULL,
  `Fonte_Financiamento` VARCHAR(50) NULL,
  `Remuneracao_111` DECIMAL(18,2) NULL,
  `Remuneracao_123` DECIMAL(18,2) NULL,
  `Remuneracao_242` DECIMAL(18,2) NULL,
  `Remuneracao_Final` DECIMAL(18,2) NULL,
  `Taxa_Funcionario` DECIMAL(9,5) NULL,
  `Taxa_Entidade` DECIMAL(9,5) NULL,
  `Valor_Desconto` DECIMAL(18,2) NULL,
  `Registo_Manual` TINYINT(1) NOT NULL DEFAULT 0,
  `AlteracaoManual` TINYINT(1) NOT NULL DEFAULT 0
);

-- A payroll sheet's rubrics with their value under each activity (DTOFolhaVencDescrRubricas).
CREATE TABLE IF NOT EXISTS `FolhasVencDescrRubricas` (
  `PK_FolhaVencDescrRubricas` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FolhaVencimentos` INT NOT NULL,
  `FK_Rubrica` INT NULL,
  `Sigla_Rubrica` VARCHAR(50) NULL,
  `Activ190_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Activ191_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Activ192_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Activ197_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Activ198_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Activ199_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Activ957_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `Activ519_Valor` DECIMAL(18,2) NOT NULL DEFAULT 0
);
