-- Payroll (Vencimentos): the salaries saved per person, year, month and funding source, their
-- allowances, deductions and change log; the pay of each pay position; the IRS withholding tables;
-- the deduction rates; and the staff-record columns the salary is computed from.
USE Pessoal;

-- Staff record columns a salary reads (fiscal data; hours and deductions of the person, keyed by
-- IDFuncionario as the staff record keeps them).
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `TotalDependentes` INT NULL;
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `TitularesIRS` INT NULL;
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `Isento_IRS` TINYINT(1) NULL;
ALTER TABLE `PessoalTempoServico` ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL;
ALTER TABLE `PessoalTempoServico` ADD COLUMN IF NOT EXISTS `Horario_Completo` DOUBLE NULL;
ALTER TABLE `PessoalTempoServico` ADD COLUMN IF NOT EXISTS `Horario_FF111` DOUBLE NULL;
ALTER TABLE `PessoalTempoServico` ADD COLUMN IF NOT EXISTS `Horario_FF123` DOUBLE NULL;
ALTER TABLE `PessoalTempoServico` ADD COLUMN IF NOT EXISTS `Horario_FF242` DOUBLE NULL;
ALTER TABLE `PessoalDescontos` ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL;
ALTER TABLE `PessoalDescontos` ADD COLUMN IF NOT EXISTS `FK_Desconto` INT NULL;
ALTER TABLE `PessoalDescontos` ADD COLUMN IF NOT EXISTS `Data_Limite` DATETIME NULL;
ALTER TABLE `PessoalDescontos` ADD COLUMN IF NOT EXISTS `Tipo_ValorPercentagem` VARCHAR(255) NULL;
ALTER TABLE `PessoalDescontos` ADD COLUMN IF NOT EXISTS `Valor_Percentagem` DOUBLE NULL;

-- A deduction's type code (3/33 ADSE, 4 CGA, 5 IRS, 12 social security, others general), its
-- rate on the person's pay (percent) and the employer's rate.
ALTER TABLE `Descontos` ADD COLUMN IF NOT EXISTS `Tipo` INT NULL;
ALTER TABLE `Descontos` ADD COLUMN IF NOT EXISTS `Taxa` DECIMAL(9,5) NULL;
ALTER TABLE `Descontos` ADD COLUMN IF NOT EXISTS `TaxaEntidade` DECIMAL(9,5) NULL;

-- Monthly pay of each pay position (índice for teachers, nível for non-teaching staff) per year.
CREATE TABLE IF NOT EXISTS `TabelaIndices` (
  `PK_TabelaIndices` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ano` INT NOT NULL,
  `Docente` TINYINT(1) NOT NULL,
  `Indice` INT NOT NULL,
  `Valor` DECIMAL(18,2) NOT NULL,
  UNIQUE KEY (`Ano`, `Docente`, `Indice`)
);

-- IRS withholding tables: for a monthly taxable pay up to Limite, withholding =
-- pay x Taxa - ParcelaAbater - dependents x ParcelaDependente. Tabela 1: single or married with
-- two earners, 2: single with dependents, 3: married, one earner.
CREATE TABLE IF NOT EXISTS `TabelaIRS` (
  `PK_TabelaIRS` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ano` INT NOT NULL,
  `Tabela` INT NOT NULL,
  `Limite` DECIMAL(18,2) NOT NULL,
  `Taxa` DECIMAL(9,5) NOT NULL,
  `ParcelaAbater` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `ParcelaDependente` DECIMAL(18,2) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `Vencimentos` (
  `PK_Vencimento` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `FonteFinanciamento` INT NOT NULL,
  `Actividade` INT NOT NULL,
  `FK_Vinculo` INT NULL,
  `Indice` INT NULL,
  `VencimentoBase` DECIMAL(18,2) NULL,
  `HorarioSemanal` DECIMAL(9,2) NULL,
  `HorarioCompleto` DECIMAL(9,2) NULL,
  `VencimentoHorario` DECIMAL(18,2) NULL,
  `TotalAbonos` DECIMAL(18,2) NULL,
  `TotalDescontos` DECIMAL(18,2) NULL,
  `TotalReceber` DECIMAL(18,2) NULL,
  `TaxaReducaoSalarial` DECIMAL(9,5) NULL,
  `Observacoes` TEXT NULL,
  `GravouSemRecalcularDescontos` TINYINT(1) NOT NULL DEFAULT 0,
  `DataCriacao` DATETIME NOT NULL,
  `DataAlteracao` DATETIME NULL,
  `NumeroAlteracao` INT NOT NULL DEFAULT 0,
  UNIQUE KEY (`FK_Escola`, `FK_Pessoal`, `Ano`, `Mes`, `FonteFinanciamento`)
);

-- The taxable total of a salary's termination compensation (the termination editor's "Total Tributável"), which its IRS
-- counts the compensation at; none on the salaries saved before it was kept.
ALTER TABLE `Vencimentos` ADD COLUMN IF NOT EXISTS `RescisaoTotalIRS` DECIMAL(18,2) NULL;

CREATE TABLE IF NOT EXISTS `VencimentosAbonos` (
  `PK_VencimentoAbonos` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Vencimento` INT NOT NULL,
  `FK_Abono` INT NOT NULL,
  `Valor` DECIMAL(18,2) NOT NULL,
  `ValorAntesReducao` DECIMAL(18,2) NULL
);

CREATE TABLE IF NOT EXISTS `VencimentosDescontos` (
  `PK_VencimentoDescontos` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Vencimento` INT NOT NULL,
  `FK_Desconto` INT NOT NULL,
  `FK_PessoalDesconto` INT NULL,
  `Valor` DECIMAL(18,2) NOT NULL,
  `Incidencia` DECIMAL(18,2) NULL,
  `Taxa` DECIMAL(9,5) NULL,
  `ValorEntidade` DECIMAL(18,2) NULL,
  `Observacoes` VARCHAR(255) NULL
);

-- Change history of the salaries (JVencimentosLog) and extra operations on one.
CREATE TABLE IF NOT EXISTS `VencimentosLOG` (
  `PK_VencimentosLOG` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NULL,
  `FK_Pessoal` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `FonteFinanciamento` INT NULL,
  `TipoLog` VARCHAR(100) NOT NULL,
  `DataLog` DATETIME NOT NULL,
  `Utilizador` VARCHAR(255) NULL,
  `EnderecoIP` VARCHAR(100) NULL
);
ALTER TABLE `VencimentosLOG` ADD COLUMN IF NOT EXISTS `VencBaseAnterior` DECIMAL(18,2) NULL, ADD COLUMN IF NOT EXISTS `VencBaseActual` DECIMAL(18,2) NULL,
  ADD COLUMN IF NOT EXISTS `AbonosAnterior` DECIMAL(18,2) NULL, ADD COLUMN IF NOT EXISTS `AbonosActual` DECIMAL(18,2) NULL,
  ADD COLUMN IF NOT EXISTS `DescontosAnterior` DECIMAL(18,2) NULL, ADD COLUMN IF NOT EXISTS `DescontosActual` DECIMAL(18,2) NULL,
  ADD COLUMN IF NOT EXISTS `ReceberAnterior` DECIMAL(18,2) NULL, ADD COLUMN IF NOT EXISTS `ReceberActual` DECIMAL(18,2) NULL,
  ADD COLUMN IF NOT EXISTS `GravouSemRecalcDescontos` TINYINT(1) NULL;

-- Reference data: the base-pay rubrics (TipoAbono 1; D for teaching, ND for non-teaching staff, the
-- retroactive ones for earlier years), the meal allowance (TipoAbono 2) and the standard
-- deductions with their rates.
INSERT INTO `TabelaRubrica` (`Pk_TabelaRubrica`, `ClassificacaoEconomica`, `Designacao`, `CodigoInterno`, `TipoAbono`, `Retroactivo`, `Docente`) VALUES
  (1, '01.01.03', 'Vencimento Base', 'D10', 1, 0, 1),
  (2, '01.01.03', 'Vencimento Base (Anos Anteriores)', 'D20', 1, 1, 1),
  (3, '01.01.04', 'Vencimento Base', 'ND10', 1, 0, 0),
  (4, '01.01.04', 'Vencimento Base (Anos Anteriores)', 'ND20', 1, 1, 0),
  (5, '01.02.05', 'Subsídio de Refeição', 'D30', 2, 0, 1),
  (6, '01.02.05', 'Subsídio de Refeição', 'ND50', 2, 0, 0)
ON DUPLICATE KEY UPDATE `Designacao` = VALUES(`Designacao`), `CodigoInterno` = VALUES(`CodigoInterno`), `Retroactivo` = VALUES(`Retroactivo`), `Docente` = VALUES(`Docente`);
INSERT INTO `Descontos` (`PK_Desconto`, `Desconto`, `Descricao`, `TipoDesconto`, `ValorDescontar`, `Tipo`, `Taxa`, `TaxaEntidade`) VALUES
  (1, 'ADSE', 'ADSE - Direção-Geral de Proteção Social', '3', 0, 3, 3.5, 2.5),
  (2, 'CGA', 'Caixa Geral de Aposentações', '4', 0, 4, 11, 23.75),
  (5, 'IRS', 'IRS Retido na Fonte', '5', 0, 5, 0, 0),
  (21, 'SS', 'Segurança Social', '12', 0, 12, 11, 23.75)
ON DUPLICATE KEY UPDATE `Tipo` = VALUES(`Tipo`), `Taxa` = VALUES(`Taxa`), `TaxaEntidade` = VALUES(`TaxaEntidade`);

-- The school's general payroll values of each year (TabGerais, DTOTabelaDadosGeraisVenc).
CREATE TABLE IF NOT EXISTS `TabelaDadosGeraisVencimentos` (
  `PK_TabelaDadosGeraisVencimentos` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Subsidio_Refeicao` DOUBLE NULL,
  `Valor_AbonoFalhas` DOUBLE NULL,
  `AbonoFalhas_ValorIsencaoIRS` DOUBLE NULL,
  `Indice100_Docentes` DOUBLE NULL,
  `Indice100_NDocentes` DOUBLE NULL,
  `Indice100_HorasExtras` DOUBLE NULL,
  `Horario_Docente` DOUBLE NULL,
  `HorarioNaoDocente` DOUBLE NULL,
  `CoefD_1Diurno` DOUBLE NULL,
  `CoefD_2Diurno` DOUBLE NULL,
  `CoefD_1Nocturno` DOUBLE NULL,
  `CoefD_2Nocturno` DOUBLE NULL,
  `CoefND_1Diurno` DOUBLE NULL,
  `CoefND_2Diurno` DOUBLE NULL,
  `CoefND_1Nocturno` DOUBLE NULL,
  `CoefND_2Nocturno` DOUBLE NULL,
  `Familias_Monoparentais` DOUBLE NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`)
);

-- The staff record's data the payroll reads: awaiting retirement; the beneficiary number of each
-- of the person's deductions (SS, CGA, ADSE).
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `AguardaAposentacao` TINYINT(1) NULL;
ALTER TABLE `PessoalDescontos` ADD COLUMN IF NOT EXISTS `NumBeneficiario` VARCHAR(50) NULL;
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `Fk_PessoalGestor` INT NULL;

-- Overtime retroactives saved from a salary month (JHorasExtraRetroativos).
CREATE TABLE IF NOT EXISTS `VencimentosHorasExtraRetroativos` (
  `PK_VencimentosHorasExtraRetroativos` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `AnoVencimento` INT NOT NULL,
  `MesVencimento` INT NOT NULL,
  `AnoRetroativo` INT NOT NULL,
  `MesRetroativo` INT NOT NULL,
  `IndiceAnterior` INT NULL,
  `VencimentoAtual` DECIMAL(18,2) NULL,
  `NumHoras` DECIMAL(9,2) NULL,
  `ValorRecebido` DECIMAL(18,2) NULL,
  `ValorRetroativo` DECIMAL(18,2) NULL,
  `EnderecoIP` VARCHAR(100) NULL
);
ALTER TABLE `TabelaRubrica` ADD COLUMN IF NOT EXISTS `AplicaTaxaReducao` TINYINT(1) NULL;

-- Monthly notes of the payroll (NotasMensaisService).
CREATE TABLE IF NOT EXISTS `NotasMensais` (
  `PK_NotasMensais` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Fk_Pessoal` INT NULL,
  `Nome` VARCHAR(255) NULL,
  `Processo` VARCHAR(50) NULL,
  `Local` VARCHAR(50) NULL,
  `Descricao` TEXT NULL,
  `Montante` DECIMAL(18,2) NULL,
  `Mes` INT NOT NULL,
  `Conclusao` DATETIME NULL,
  `TipoNota` INT NOT NULL,
  `Sistema` TINYINT(1) NOT NULL DEFAULT 0,
  `Utilizador` VARCHAR(255) NULL
);

-- Multi-currency schools: the exchange rate of each month, and the deductions a person pays in
-- the other currency.
CREATE TABLE IF NOT EXISTS `VencimentosTaxaCambio` (
  `PK_VencimentosTaxaCambio` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `Taxa` DECIMAL(18,6) NOT NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);
ALTER TABLE `PessoalDescontos` ADD COLUMN IF NOT EXISTS `_RecebeMultiMoeda` TINYINT(1) NULL;

-- Payroll sheets of each month and funding source (DTOFolhaVencimentos); one with a payment date
-- closes its salaries.
CREATE TABLE IF NOT EXISTS `FolhasVencimentos` (
  `PK_FolhaVencimentos` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `FonteFinanciamento` INT NOT NULL,
  `NumeroFolha` INT NULL,
  `Descricao` VARCHAR(255) NULL,
  `DataPagamento` DATETIME NULL,
  `ValorIliquido` DECIMAL(18,2) NULL,
  `TotalDescontos` DECIMAL(18,2) NULL,
  `ValorLiquido` DECIMAL(18,2) NULL
);
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `NumContribuinte` VARCHAR(20) NULL;

-- Deduction slips (guias) of each payroll month and funding source.
CREATE TABLE IF NOT EXISTS `GuiasDescontoVencimento` (
  `PK_GuiaDescontoVencimento` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `FonteFinanciamento` INT NOT NULL,
  `FK_Desconto` INT NULL,
  `FK_PessoalDesconto` INT NULL,
  `NumeroGuia` INT NOT NULL,
  `Descricao` VARCHAR(255) NULL,
  `DataGuia` DATETIME NULL,
  `DataPagamento` DATETIME NULL,
  `Valor` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `TipoRendimentoIRS` VARCHAR(5) NULL,
  `Utilizador` VARCHAR(255) NULL
);

-- A funds request's payment date (the month's salaries are paid once it has one).
ALTER TABLE `RequisicaoFundos` ADD COLUMN IF NOT EXISTS `Data_Pagamento` DATETIME NULL;

-- The payroll configuration screens: a deduction's entity and way (JEditarDesconto, JSegurosSindicatos),
-- a rubric's deductions (JEditarRubricaDesconto), overtime hours per person and month (CtrConfHorasExtra),
-- the family allowance's disability bonuses and single-parent increase (TabGerais), garnishment amounts
-- entered by hand (JDescontoPenhoraAssocManual).
ALTER TABLE `Descontos`
  ADD COLUMN IF NOT EXISTS `DescontaValorPerc` VARCHAR(1) NULL,
  ADD COLUMN IF NOT EXISTS `CasasArredondar` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_CodigoPostal` INT NULL,
  ADD COLUMN IF NOT EXISTS `BICSwift` VARCHAR(20) NULL,
  ADD COLUMN IF NOT EXISTS `ClassifPOC_D` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `ClassifPOC_ND` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `Grupo` VARCHAR(50) NULL;
ALTER TABLE `TabelaRubrica`
  ADD COLUMN IF NOT EXISTS `Abreviatura` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `DescontaADSE` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `DescontaCGA` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `DescontaIRS` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `DescontaSS` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `ClassificacaoEconAlternativa` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `NomeRubricaAlternativa` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `ClassificacaoPOC` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `ClassificacaoOrgaosGestao` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `ClassificacaoPOCOrgaosGestao` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `DescontaIRT` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `DescontaINSS` TINYINT(1) NULL;
CREATE TABLE IF NOT EXISTS `PessoalHorasExtra` (
  `Pk_PessoalHorasExtra` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `Fk_Pessoal` INT NOT NULL,
  `Horas1H_D` DOUBLE NOT NULL DEFAULT 0, `Horas2H_D` DOUBLE NOT NULL DEFAULT 0, `Horas1H_N` DOUBLE NOT NULL DEFAULT 0, `Horas2H_N` DOUBLE NOT NULL DEFAULT 0,
  `Horas1H_D_AA` DOUBLE NOT NULL DEFAULT 0, `Horas2H_D_AA` DOUBLE NOT NULL DEFAULT 0, `Horas1H_N_AA` DOUBLE NOT NULL DEFAULT 0, `Horas2H_N_AA` DOUBLE NOT NULL DEFAULT 0,
  `Horas1D_L` DOUBLE NOT NULL DEFAULT 0, `Horas2D_L` DOUBLE NOT NULL DEFAULT 0, `Horas1N_L` DOUBLE NOT NULL DEFAULT 0, `Horas2N_L` DOUBLE NOT NULL DEFAULT 0,
  `Horas1D_LR` DOUBLE NOT NULL DEFAULT 0, `Horas2D_LR` DOUBLE NOT NULL DEFAULT 0, `Horas1N_LR` DOUBLE NOT NULL DEFAULT 0, `Horas2N_LR` DOUBLE NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS `TabelaBonificacoesDeficiencia` (
  `PK_TabelaBonifDef` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Descricao` VARCHAR(255) NOT NULL,
  `Valor` DECIMAL(18,2) NOT NULL DEFAULT 0
);
ALTER TABLE `TabelaSubsidioFamiliar` ADD COLUMN IF NOT EXISTS `Majoracao_Monoparental` DECIMAL(9,5) NULL;
CREATE TABLE IF NOT EXISTS `PessoalPenhoraValoresManuais` (
  `Pk_PessoalPenhoraValoresManuais` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_PessoalDesconto` INT NOT NULL,
  `Fk_Pessoal` INT NOT NULL,
  `AnoVencimento` INT NOT NULL,
  `MesVencimento` INT NOT NULL,
  `ValorDescontado` DECIMAL(12,2) NOT NULL DEFAULT 0
);

-- The rubrics TabVencimento edits by type beside the base pay: bonus (TipoAbono 16, D110) and supplements
-- (17, D130) in JGratificacoesSuplementos, sick leave (4; D190 teaching, ND260 non-teaching) in JDoenca(Novo).
INSERT INTO `TabelaRubrica` (`Pk_TabelaRubrica`, `ClassificacaoEconomica`, `Designacao`, `CodigoInterno`, `TipoAbono`, `Retroactivo`, `Docente`) VALUES
  (7, '01.02.01', 'Gratificações', 'D110', 16, 0, NULL),
  (8, '01.02.01', 'Suplementos', 'D130', 17, 0, NULL),
  (9, '01.01.03', 'Doença', 'D190', 4, 0, 1),
  (10, '01.01.04', 'Doença', 'ND260', 4, 0, 0)
ON DUPLICATE KEY UPDATE `Designacao` = VALUES(`Designacao`), `CodigoInterno` = VALUES(`CodigoInterno`), `TipoAbono` = VALUES(`TipoAbono`), `Docente` = VALUES(`Docente`);

-- The rubrics the subsidy and termination editors look up by fixed code (TabVencimento.7): holiday (TipoAbono 3)
-- and Christmas (34) subsidies and their earlier-years rubrics, termination pay (8); and one rubric each for
-- overtime (5, JHorasExtraordinarias) and the generic allowance (31, JAbonosGenericos). No screen fills TabelaRubrica.
INSERT INTO `TabelaRubrica` (`Pk_TabelaRubrica`, `ClassificacaoEconomica`, `Designacao`, `CodigoInterno`, `TipoAbono`, `Retroactivo`, `Docente`) VALUES
  (11, '01.01.14', 'Subsídio de Férias', 'D930', 3, 0, 1), (12, '01.01.14', 'Subsídio de Férias (Anos Anteriores)', 'D630', 3, 1, 1),
  (13, '01.01.14', 'Subsídio de Natal', 'D950', 34, 0, 1), (14, '01.01.14', 'Subsídio de Natal (Anos Anteriores)', 'D180', 34, 1, 1),
  (15, '01.01.14', 'Subsídio de Férias', 'ND1050', 3, 0, 0), (16, '01.01.14', 'Subsídio de Férias (Anos Anteriores)', 'ND730', 3, 1, 0),
  (17, '01.01.14', 'Subsídio de Natal', 'ND1070', 34, 0, 0), (18, '01.01.14', 'Subsídio de Natal (Anos Anteriores)', 'ND220', 34, 1, 0),
  (19, '01.01.14', 'Férias não gozadas (cessação)', 'D230', 8, 0, 1), (20, '01.01.14', 'Férias não gozadas (Anos Anteriores)', 'D240', 8, 1, 1),
  (21, '01.01.14', 'Compensação por caducidade', 'D730', 8, 0, 1), (22, '01.01.14', 'Compensação por caducidade (Anos Anteriores)', 'D840', 8, 1, 1),
  (23, '01.01.14', 'Indemnização por rescisão', 'D460', 8, 0, 1),
  (24, '01.01.14', 'Férias não gozadas (cessação)', 'ND340', 8, 0, 0), (25, '01.01.14', 'Férias não gozadas (Anos Anteriores)', 'ND350', 8, 1, 0),
  (26, '01.01.14', 'Compensação por caducidade', 'ND800', 8, 0, 0), (27, '01.01.14', 'Compensação por caducidade (Anos Anteriores)', 'ND1000', 8, 1, 0),
  (28, '01.01.14', 'Indemnização por rescisão', 'ND660', 8, 0, 0),
  (29, '01.02.02', 'Horas Extraordinárias', 'D300', 5, 0, NULL), (30, '01.02.14', 'Abono Genérico', 'D900', 31, 0, NULL)
ON DUPLICATE KEY UPDATE `Designacao` = VALUES(`Designacao`), `CodigoInterno` = VALUES(`CodigoInterno`), `TipoAbono` = VALUES(`TipoAbono`), `Retroactivo` = VALUES(`Retroactivo`), `Docente` = VALUES(`Docente`);

-- The monthly pay of each pay position from 2025 (TabelaIndices, read by the salary computation; no screen fills
-- it): the teaching career's indices (Escaloes) and the contracted teachers' 126 and 151 at 11 EUR an index
-- point, the non-teaching levels 1 to 20. The school corrects them to the year's legal tables.
INSERT IGNORE INTO `TabelaIndices` (`Ano`, `Docente`, `Indice`, `Valor`) VALUES
  (2025, 1, 126, 1386), (2025, 1, 151, 1661), (2025, 1, 167, 1837), (2025, 1, 188, 2068), (2025, 1, 205, 2255), (2025, 1, 218, 2398),
  (2025, 1, 235, 2585), (2025, 1, 245, 2695), (2025, 1, 272, 2992), (2025, 1, 299, 3289), (2025, 1, 340, 3740), (2025, 1, 370, 4070),
  (2025, 0, 1, 870), (2025, 0, 2, 905), (2025, 0, 3, 940), (2025, 0, 4, 975), (2025, 0, 5, 1010), (2025, 0, 6, 1045), (2025, 0, 7, 1080),
  (2025, 0, 8, 1130), (2025, 0, 9, 1180), (2025, 0, 10, 1230), (2025, 0, 11, 1300), (2025, 0, 12, 1370), (2025, 0, 13, 1440),
  (2025, 0, 14, 1510), (2025, 0, 15, 1600), (2025, 0, 16, 1700), (2025, 0, 17, 1800), (2025, 0, 18, 1950), (2025, 0, 19, 2100), (2025, 0, 20, 2250);

-- The IRS withholding tables 1, 2 and 3 of 2026 (TabelaIRS, read by the salary's IRS line; no screen fills them), in
-- their plainest form: brackets of monthly taxable pay with a rate, a fixed amount to deduct and an amount per
-- dependent. Plain example values the school corrects to the year's published tables.
INSERT INTO `TabelaIRS` (`Ano`, `Tabela`, `Limite`, `Taxa`, `ParcelaAbater`, `ParcelaDependente`)
SELECT * FROM (SELECT 2026 AS Ano, 1 AS Tabela, 870 AS Limite, 0 AS Taxa, 0 AS ParcelaAbater, 0 AS ParcelaDependente UNION ALL
  SELECT 2026, 1, 1000, 13, 113.10, 21.43 UNION ALL SELECT 2026, 1, 1500, 16.5, 148.10, 21.43 UNION ALL SELECT 2026, 1, 2000, 22, 230.60, 21.43 UNION ALL
  SELECT 2026, 1, 3000, 28.5, 360.60, 21.43 UNION ALL SELECT 2026, 1, 5000, 35, 555.60, 21.43 UNION ALL SELECT 2026, 1, 999999999, 45, 1055.60, 21.43 UNION ALL
  SELECT 2026, 2, 870, 0, 0, 0 UNION ALL
  SELECT 2026, 2, 1000, 13, 113.10, 34.29 UNION ALL SELECT 2026, 2, 1500, 16.5, 148.10, 34.29 UNION ALL SELECT 2026, 2, 2000, 22, 230.60, 34.29 UNION ALL
  SELECT 2026, 2, 3000, 28.5, 360.60, 34.29 UNION ALL SELECT 2026, 2, 5000, 35, 555.60, 34.29 UNION ALL SELECT 2026, 2, 999999999, 45, 1055.60, 34.29 UNION ALL
  SELECT 2026, 3, 1000, 0, 0, 0 UNION ALL
  SELECT 2026, 3, 1500, 11, 110, 42.86 UNION ALL SELECT 2026, 3, 2000, 16, 185, 42.86 UNION ALL SELECT 2026, 3, 3000, 22, 305, 42.86 UNION ALL
  SELECT 2026, 3, 5000, 30, 545, 42.86 UNION ALL SELECT 2026, 3, 999999999, 40, 1045, 42.86) t
WHERE NOT EXISTS (SELECT 1 FROM `TabelaIRS` WHERE `Ano` = 2026 AND `Tabela` IN (1, 2, 3));

-- One rubric of each other allowance type TabVencimento has an editor for (DGAbonos_CellDoubleClick), for teaching and
-- non-teaching staff alike; the employment-insertion contract (35, ND560) and cleaning staff (36, ND160) editors go by
-- those codes. JListaAbonos offers them on the salary screen.
INSERT INTO `TabelaRubrica` (`Pk_TabelaRubrica`, `ClassificacaoEconomica`, `Designacao`, `CodigoInterno`, `TipoAbono`, `Retroactivo`, `Docente`) VALUES
  (31, '01.02.05', 'Abono para Falhas', 'D310', 6, 0, NULL), (32, '01.02.09', 'Trabalho Noturno', 'D320', 7, 0, NULL),
  (33, '01.02.12', 'Prémio de Desempenho', 'D330', 9, 0, NULL), (34, '01.02.13', 'Abono Eventual', 'D340', 10, 0, NULL),
  (35, '01.02.14', 'Outros Abonos', 'D350', 11, 0, NULL), (36, '01.03.03', 'Subsídio Familiar a Crianças e Jovens', 'D360', 12, 0, NULL),
  (37, '01.03.10', 'Bolsas de Estudo', 'D370', 13, 0, NULL), (38, '01.03.04', 'Outras Prestações Familiares', 'D380', 14, 0, NULL),
  (39, '01.03.07', 'Outras Pensões', 'D390', 15, 0, NULL), (40, '01.01.15', 'Licença Parental', 'D400', 18, 0, NULL),
  (41, '01.03.06', 'Acidentes em Serviço', 'D410', 19, 0, NULL), (42, '01.03.10', 'Subsídio de Desemprego', 'D420', 20, 0, NULL),
  (43, '01.02.04', 'Ajudas de Custo', 'D430', 21, 0, NULL), (44, '01.02.04', 'Ajudas de Custo (Exames)', 'D440', 22, 0, NULL),
  (45, '01.02.08', 'Subsídio de Residência', 'D470', 23, 0, NULL), (46, '01.02.10', 'Subsídio de Turno', 'D480', 24, 0, NULL),
  (47, '01.01.12', 'Isenção de Horário', 'D490', 25, 0, NULL), (48, '01.01.11', 'Despesas de Representação', 'D500', 26, 0, NULL),
  (49, '01.01.02', 'Órgãos Sociais', 'D510', 27, 0, NULL), (50, '01.02.07', 'Colaboração Técnica', 'D520', 28, 0, NULL),
  (51, '01.02.12', 'Abono de Apoio Excecional', 'D530', 29, 0, NULL), (52, '01.01.12', 'Acréscimo Remuneratório', 'D540', 30, 0, NULL),
  (53, '01.02.14', 'Bolsas de Estágio', 'D550', 32, 0, NULL), (54, '01.01.12', 'Acréscimo Remuneratório (Professor Orientador)', 'D560', 33, 0, NULL),
  (55, '01.01.06', 'Contrato Emprego-Inserção', 'ND560', 35, 0, 0), (56, '01.01.06', 'Pessoal de Limpeza', 'ND160', 36, 0, 0)
ON DUPLICATE KEY UPDATE `Designacao` = VALUES(`Designacao`), `CodigoInterno` = VALUES(`CodigoInterno`), `TipoAbono` = VALUES(`TipoAbono`), `Retroactivo` = VALUES(`Retroactivo`), `Docente` = VALUES(`Docente`);
