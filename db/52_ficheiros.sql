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

-- The ADSE file of each month (header as the XML carries it) and its lines, built from the saved
-- salaries' ADSE deductions.
CREATE TABLE IF NOT EXISTS `FicheiroADSE` (
  `PK_FicheiroADSE` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `Codigo_Servico` VARCHAR(6) NULL,
  `NIPC_Escola` VARCHAR(9) NULL,
  `Nome_Escola` VARCHAR(255) NULL,
  `Referencia_DUC` VARCHAR(50) NULL,
  `Retencao_OE` VARCHAR(50) NULL,
  `Numero_Ficheiro` INT NOT NULL DEFAULT 1,
  `DataCriacao` DATETIME NOT NULL,
  `DataAlteracao` DATETIME NULL,
  `DataGeracao` DATETIME NULL,
  `Utilizador` VARCHAR(255) NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);

CREATE TABLE IF NOT EXISTS `FicheiroADSELinhas` (
  `PK_LinhaFicheiroADSE` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FicheiroADSE` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `FK_Vencimento` INT NULL,
  `Numero_Processo` INT NULL,
  `Nome_Beneficiario` VARCHAR(255) NULL,
  `NIF_Beneficiario` VARCHAR(9) NULL,
  `NUB_Beneficiario` VARCHAR(20) NULL,
  `AnoMes_Reporte` VARCHAR(6) NULL,
  `Tipo_Movimento` VARCHAR(5) NULL,
  `Fonte_Financiamento` VARCHAR(50) NULL,
  `Remun111_Valor` DECIMAL(18,2) NULL, `Remun123_Valor` DECIMAL(18,2) NULL, `Remun242_Valor` DECIMAL(18,2) NULL, `Remuneracao_Final` DECIMAL(18,2) NULL,
  `Desconto111_Valor` DECIMAL(18,2) NULL, `Desconto123_Valor` DECIMAL(18,2) NULL, `Desconto242_Valor` DECIMAL(18,2) NULL, `Desconto_Final` DECIMAL(18,2) NULL,
  `Contrib111_Valor` DECIMAL(18,2) NULL, `Contrib123_Valor` DECIMAL(18,2) NULL, `Contrib242_Valor` DECIMAL(18,2) NULL, `Contribuicao_Final` DECIMAL(18,2) NULL,
  `Remun_Entidade` DECIMAL(18,2) NULL,
  `Taxa_Beneficiario` DECIMAL(9,5) NULL,
  `Taxa_Entidade` DECIMAL(9,5) NULL,
  `Registo_Manual` TINYINT(1) NOT NULL DEFAULT 0,
  `AlteracaoManual` TINYINT(1) NOT NULL DEFAULT 0
);
-- A line's transfer (JADSE): type (0: none), the other body's NIPC and the date.
ALTER TABLE `FicheiroADSELinhas` ADD COLUMN IF NOT EXISTS `Tipo_Transferencia` VARCHAR(2) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS `NIPC_Transferencia` VARCHAR(9) NULL, ADD COLUMN IF NOT EXISTS `Data_Transferencia` VARCHAR(10) NULL;
-- The employer's pay of each funding source (JADSE), as the line's Remun_Entidade is of the whole.
ALTER TABLE `FicheiroADSELinhas` ADD COLUMN IF NOT EXISTS `Remun111_Entidade` DECIMAL(18,2) NULL,
  ADD COLUMN IF NOT EXISTS `Remun123_Entidade` DECIMAL(18,2) NULL, ADD COLUMN IF NOT EXISTS `Remun242_Entidade` DECIMAL(18,2) NULL;

-- The CGA file of each month and its lines, built from the saved salaries' CGA deductions.
CREATE TABLE IF NOT EXISTS `FicheiroCGA` (
  `PK_FicheiroCGA` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `DataCriacao` DATETIME NOT NULL,
  `DataAlteracao` DATETIME NULL,
  `DataGeracao` DATETIME NULL,
  `Utilizador` VARCHAR(255) NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);

CREATE TABLE IF NOT EXISTS `FicheiroCGALinhas` (
  `PK_FicheiroCGAValor` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FicheiroCGA` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `FK_Vencimento` INT NULL,
  `FK_Desconto` INT NULL,
  `FK_CodigoSituacao` VARCHAR(20) NULL,
  `Numero_Processo` INT NULL,
  `Nome_Beneficiario` VARCHAR(255) NULL,
  `Numero_CGA` DOUBLE NULL,
  `NumBeneficiario` DOUBLE NULL,
  `Categoria_Profissional` DOUBLE NULL,
  `Codigo_Situacao` VARCHAR(20) NULL,
  `Descricao_Codigo` VARCHAR(255) NULL,
  `Designacao_Codigo` VARCHAR(255) NULL,
  `Codigo_Movimento` VARCHAR(20) NULL,
  `Data_Efeito` VARCHAR(10) NULL,
  `Numero_Dias` INT NULL,
  `Horario_Completo` DOUBLE NULL,
  `Horario_Parcial` DOUBLE NULL,
  `Fonte_Financiamento` VARCHAR(50) NULL,
  `Remuneracao_111` DOUBLE NULL, `Remuneracao_242` DOUBLE NULL, `_Remuneracao123` DOUBLE NULL, `Remuneracao_Final` DOUBLE NULL,
  `Quota_111` DOUBLE NULL, `Quota_242` DOUBLE NULL, `_Quota123` DOUBLE NULL, `Quota_Final` DOUBLE NULL,
  `Contribuicao_111` DOUBLE NULL, `Contribuicao_242` DOUBLE NULL, `_Contribuicao123` DOUBLE NULL, `Contribuicao_Final` DOUBLE NULL,
  `Registo_Manual` TINYINT(1) NOT NULL DEFAULT 0,
  `_AlteracaoManual` TINYINT(1) NOT NULL DEFAULT 0
);

-- The CGA situation codes a line (and a salary, Vencimentos.CodigoSituacaoCGA) carries: the codes the program names;
-- the designations say what the program does with each, the school completes them.
CREATE TABLE IF NOT EXISTS `CodigosSituacaoCGA` (
  `PK_CodigoSituacaoCGA` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Codigo_Situacao` VARCHAR(2) NOT NULL UNIQUE,
  `Designacao_Codigo` VARCHAR(255) NOT NULL DEFAULT ''
);
INSERT IGNORE INTO `CodigosSituacaoCGA` (PK_CodigoSituacaoCGA, Codigo_Situacao, Designacao_Codigo) VALUES
  (1, '00', 'fora dos totais, sem quota nem contribuição'), (2, '04', 'sem quota nem contribuição'), (3, '09', 'sem quota nem contribuição'),
  (4, '25', ''), (5, '58', 'sem quota nem contribuição'), (6, '59', 'sem quota nem contribuição'), (7, '61', 'sem quota'),
  (8, '81', 'remuneração nos totais da quota, sem quota nem contribuição');

-- The INSS file of each month (multi-currency schools) and its lines; the event types a line carries.
CREATE TABLE IF NOT EXISTS `FicheiroINSS` (
  `PK_FicheiroINSS` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `NISSEntidade` VARCHAR(20) NULL,
  `DataCriacao` DATETIME NOT NULL,
  `DataAlteracao` DATETIME NULL,
  `Utilizador` VARCHAR(255) NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);

CREATE TABLE IF NOT EXISTS `FicheiroINSSLinhas` (
  `PK_LinhaFicheiroINSS` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_FicheiroINSS` INT NOT NULL,
  `_FKPessoal` INT NOT NULL,
  `_NumeroProcesso` INT NULL,
  `_NumeroDias` INT NULL,
  `_NomeBeneficiario` VARCHAR(255) NULL,
  `_NumeroINSS` VARCHAR(20) NULL,
  `_ValorRemuneracao` DOUBLE NULL, `_ValorSubFerias` DOUBLE NULL, `_ValorComissaoBonus` DOUBLE NULL, `_ValorTotal` DOUBLE NULL,
  `_TipoEvento` VARCHAR(10) NULL,
  `_DataEvento` VARCHAR(10) NULL,
  `_DescricaoEvento` VARCHAR(255) NULL,
  `_Observacoes` TEXT NULL,
  `_RegistoManual` TINYINT(1) NOT NULL DEFAULT 0,
  `_CategoriaProfissional` VARCHAR(255) NULL,
  `_ValorDescontoFuncionario` DOUBLE NULL, `_ValorDescontoEntidade` DOUBLE NULL, `_TaxaFuncionario` DOUBLE NULL, `_TaxaEntidade` DOUBLE NULL
);

CREATE TABLE IF NOT EXISTS `TiposEventosINSS` (
  `Codigo` VARCHAR(10) NOT NULL PRIMARY KEY,
  `Descricao` VARCHAR(255) NOT NULL
);
INSERT IGNORE INTO `TiposEventosINSS` (`Codigo`, `Descricao`) VALUES ('0', 'Sem evento');
