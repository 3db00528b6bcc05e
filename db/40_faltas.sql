-- Absences: notices (ComunicacaoFalta), records (FaltasFuncionario), rulings, the absence tables and their reference data.
USE Pessoal;

-- A notice belongs to a person, is grouped with the other days of the same notice, and carries
-- the lesson periods, the manager's analysis and the director's ruling of the manager flow.
ALTER TABLE `ComunicacaoFalta`
  ADD COLUMN IF NOT EXISTS `Fk_Funcionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `Fk_Falta` INT NULL,
  ADD COLUMN IF NOT EXISTS `Grupo` INT NULL,
  ADD COLUMN IF NOT EXISTS `DataCriacao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `T1` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `T2` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `T3` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `T4` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `T5` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `T6` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `T7` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Despacho` VARCHAR(1) NULL,
  ADD COLUMN IF NOT EXISTS `DataDespacho` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `ObservacoesDespacho` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `Fk_Convencao` INT NULL,
  ADD COLUMN IF NOT EXISTS `NumConvencao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `CedulaMedico` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `CentroSaudeCodigo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `CentroSaudeDescricao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Fk_ClassificacaoFalta` INT NULL,
  ADD COLUMN IF NOT EXISTS `ComponenteLetiva` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `LeuRegulamento` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Log` VARCHAR(255) NULL;

-- A record is grouped with the other days registered together, keeps its reason, its
-- classification and whether it was deducted from salary.
ALTER TABLE `FaltasFuncionario`
  ADD COLUMN IF NOT EXISTS `Grupo` INT NULL,
  ADD COLUMN IF NOT EXISTS `Motivo` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `Fk_ClassificacaoFalta` INT NULL,
  ADD COLUMN IF NOT EXISTS `DescontouVencimento` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `DataCriacao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Log` VARCHAR(255) NULL;

-- Which types need a sick note, and which are not offered to teachers / to non-teaching staff.
ALTER TABLE `Faltas`
  ADD COLUMN IF NOT EXISTS `ComConvencaoMedica` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `NaoMostraDocente` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `NaoMostraNaoDocente` TINYINT(1) NULL;

CREATE TABLE IF NOT EXISTS `Faltas_Desconta_Vencimento` (
  `Pk_FaltaDescontaVenc` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Falta` INT NULL,
  `Rc_SubRef` TINYINT(1) NULL,
  `Rc_Vencimento` TINYINT(1) NULL,
  `Rc_Doenca` TINYINT(1) NULL,
  `Rc_Parentalidade` TINYINT(1) NULL,
  `Rc_ParentalidadeTipoTaxa` INT NULL,
  `Rc_Injustificada` TINYINT(1) NULL,
  `Rc_Cga` TINYINT(1) NULL,
  `Rss_SubRef` TINYINT(1) NULL,
  `Rss_Vencimento` TINYINT(1) NULL,
  `Rss_Doenca` TINYINT(1) NULL,
  `Rss_Parentalidade` TINYINT(1) NULL,
  `Rss_ParentalidadeTipoTaxa` INT NULL,
  `Rss_Injustificada` TINYINT(1) NULL,
  `Rss_Ss` TINYINT(1) NULL
);

CREATE TABLE IF NOT EXISTS `ConvencoesMedicos` (
  `PK_Convencao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Convencao` VARCHAR(255) NULL,
  `NumConvencao` VARCHAR(255) NULL,
  `ExigeCentroSaude` TINYINT(1) NULL
);

CREATE TABLE IF NOT EXISTS `Feriados` (
  `PK_Feriado` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `DataFeriado` DATE NOT NULL,
  `NomeFeriado` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `ClassificacaoFalta` (
  `PK_ClassificacaoFalta` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ordem` INT NULL,
  `Sigla` VARCHAR(20) NULL,
  `Descricao` VARCHAR(255) NULL,
  `Fk_Falta` INT NULL
);

CREATE TABLE IF NOT EXISTS `ComunicacaoFaltaDisciplina` (
  `PK_ComunicacaoFaltaDisciplina` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_ComunicacaoFalta` INT NULL,
  `Fk_FaltaFuncionario` INT NULL,
  `TurmaDisciplina` VARCHAR(255) NULL,
  `TurmaAno` VARCHAR(255) NULL,
  `TurmaNome` VARCHAR(255) NULL,
  `HoraInicio` VARCHAR(10) NULL,
  `HoraFim` VARCHAR(10) NULL,
  `Fk_PessoalPlano` INT NULL
);

CREATE TABLE IF NOT EXISTS `AnexoFalta` (
  `PK_AnexoFalta` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_ComunicacaoFalta` INT NULL,
  `Fk_FaltaFuncionario` INT NULL,
  `NomeAnexo` VARCHAR(255) NULL,
  `DescricaoAnexo` VARCHAR(255) NULL,
  `Anexo` LONGBLOB NULL
);

CREATE TABLE IF NOT EXISTS `JustificacaoFalta` (
  `PK_JustificacaoFalta` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_FaltaFuncionario` INT NULL,
  `Justificacao` TEXT NULL
);

CREATE TABLE IF NOT EXISTS `FaltasLog` (
  `PK_FaltasLog` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_ComunicacaoFalta` INT NULL,
  `Fk_FaltaFuncionario` INT NULL,
  `Data` DATETIME NULL,
  `Texto` VARCHAR(500) NULL
);

-- A deleted notice or record is kept here so that JFaltasApagadas can list it.
CREATE TABLE IF NOT EXISTS `FaltasApagadas` (
  `PK_FaltaApagada` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Funcionario` INT NULL,
  `Fk_Falta` INT NULL,
  `DataFalta` DATETIME NULL,
  `Tempos` INT NULL,
  `Horas` DECIMAL(18,2) NULL,
  `Motivo` TEXT NULL,
  `DataApagada` DATETIME NULL,
  `Log` VARCHAR(255) NULL
);

-- Absence types the code names (limits and warnings of JRegistoDocente, holidays of JPedidoFerias).
INSERT IGNORE INTO `Faltas` (`Pk_Falta`, `Letra`, `Descr`, `Cor`, `Artigo`, `DiasUteis`, `Antigas`, `CodME`, `ComConvencaoMedica`) VALUES
  (1, 'F1', 'Doença', '0', 0, 0, 0, 1, 1),
  (8, 'F8', 'Doença prolongada', '0', 0, 0, 0, 8, 1),
  (12, 'F12', 'Doença (junta médica)', '0', 0, 0, 0, 12, 1),
  (45, 'F45', 'Componente letiva', '0', 0, 1, 0, 45, 0),
  (48, 'F48', 'Atividade sindical (reuniões)', '0', 0, 1, 0, 48, 0),
  (49, 'F49', 'Atividade sindical (delegado)', '0', 0, 1, 0, 49, 0),
  (50, 'F50', 'Atividade sindical (dirigente)', '0', 0, 1, 0, 50, 0),
  (51, 'F51', 'Artº 102 (descontadas)', '0', 102, 1, 0, 51, 0),
  (52, 'F52', 'Artº 102 (não descontadas)', '0', 102, 1, 0, 52, 0),
  (55, 'F55', 'Férias não descontadas', '0', 0, 1, 0, 55, 0),
  (56, 'F56', 'Férias', '0', 0, 1, 0, 56, 0),
  (65, 'F65', 'Injustificada', '0', 0, 1, 0, 65, 0),
  (123, 'F123', 'Autodeclaração de doença', '0', 0, 1, 0, 123, 0),
  (129, 'F129', 'Endometriose / adenomiose', '0', 0, 1, 0, 129, 0);

INSERT INTO `ConvencoesMedicos` (`PK_Convencao`, `Convencao`, `NumConvencao`, `ExigeCentroSaude`) VALUES
  (1, 'Serviço Nacional de Saúde', '000001', 1),
  (2, 'ADSE', '000002', 0),
  (3, 'Outra', '000099', 0)
ON DUPLICATE KEY UPDATE `NumConvencao` = IF(`NumConvencao` IN ('01', '02', '99'), VALUES(`NumConvencao`), `NumConvencao`);

INSERT IGNORE INTO `ClassificacaoFalta` (`PK_ClassificacaoFalta`, `Ordem`, `Sigla`, `Descricao`, `Fk_Falta`) VALUES
  (1, 1, 'JSPR', 'Justificada sem perda de remuneração', NULL),
  (2, 2, 'JCPR', 'Justificada com perda de remuneração', NULL),
  (3, 3, 'Injust', 'Injustificada', 65),
  (4, 4, 'JSC', 'JSC', NULL),
  (5, 5, 'IAPC', 'IAPC', NULL);

-- Fixed national holidays; movable ones are added per year by the school.
INSERT IGNORE INTO `Feriados` (`PK_Feriado`, `DataFeriado`, `NomeFeriado`) VALUES
  (1, '2026-01-01', 'Ano Novo'), (2, '2026-04-25', 'Dia da Liberdade'), (3, '2026-05-01', 'Dia do Trabalhador'),
  (4, '2026-06-10', 'Dia de Portugal'), (5, '2026-08-15', 'Assunção'), (6, '2026-10-05', 'Implantação da República'),
  (7, '2026-11-01', 'Todos os Santos'), (8, '2026-12-01', 'Restauração da Independência'), (9, '2026-12-08', 'Imaculada Conceição'),
  (10, '2026-12-25', 'Natal'), (11, '2027-01-01', 'Ano Novo'), (12, '2027-04-25', 'Dia da Liberdade'), (13, '2027-05-01', 'Dia do Trabalhador'),
  (14, '2027-06-10', 'Dia de Portugal'), (15, '2027-08-15', 'Assunção');

-- The person's manager, who analyses their notices in the manager flow.
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `Fk_PessoalGestor` INT NULL;

-- The users who give the final ruling on absences in the manager flow, and where they get notices.
CREATE TABLE IF NOT EXISTS `UtilizadorDespachoFaltas` (
  `PK_UtilizadorDespachoFaltas` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NULL,
  `Fk_Utilizador` INT NULL,
  `Nome` VARCHAR(255) NULL,
  `EmailEnvioComunicacoes` VARCHAR(255) NULL
);

-- Extra rights of a user; PodeApagarVencimentos lets them delete absences already deducted from a salary.
CREATE TABLE IF NOT EXISTS `PermissoesExtraUtilizador` (
  `PK_PermissoesExtraUtilizador` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Pessoal` INT NULL,
  `Fk_Utilizador` INT NULL
);
ALTER TABLE `PermissoesExtraUtilizador` ADD COLUMN IF NOT EXISTS `PodeApagarVencimentos` TINYINT(1) NULL;

-- Which requests each user validates (their e-mail gets the notifications), and the consent to send the person's data to SIGA.
ALTER TABLE `PermissoesExtraUtilizador`
  ADD COLUMN IF NOT EXISTS `PodeValidarPedidoFerias` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `PodeValidarPedidoFaltas` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `PodeValidarJustifFaltas` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `PodeValidarPedidoAtualizDados` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `PodeValidarPedidoTransfProc` TINYINT(1) NULL;
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `ExportarParaSIGA` TINYINT(1) NULL;

-- The school's address notices are sent from, and who gets the notices (Diversos » Configurações changes both).
UPDATE `Escola` SET `Email` = 'escola@escola.example' WHERE `PK_Escola` = 1 AND `Email` IS NULL;
UPDATE `Config` SET `EmailsParaComunicacaoFaltas` = 'direcao@escola.example' WHERE `EmailsParaComunicacaoFaltas` IS NULL;

-- Workers' exits sent to SIOE (JAddSaidaTrabalhador): the sub-motives of each cessation motive and the exits saved.
CREATE TABLE IF NOT EXISTS `SubMotivosCessacaoFuncoes` (
  `PK_SubMotivoCessacao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_MotivoCessacaoFuncoes` INT NOT NULL,
  `SubMotivo` VARCHAR(150) NOT NULL
);
INSERT INTO `SubMotivosCessacaoFuncoes` (`FK_MotivoCessacaoFuncoes`, `SubMotivo`)
  SELECT m.`PK_MotivoCessacaoFuncoes`, 'Outro' FROM `MotivosCessacaoFuncoes` m
  WHERE NOT EXISTS (SELECT 1 FROM `SubMotivosCessacaoFuncoes` s WHERE s.`FK_MotivoCessacaoFuncoes` = m.`PK_MotivoCessacaoFuncoes`);
CREATE TABLE IF NOT EXISTS `SaidasTrabalhadorSIOE` (
  `Id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `NIF` VARCHAR(20) NULL,
  `DataSaida` DATE NOT NULL,
  `MotivoSaida` INT NOT NULL,
  `SubMotivoSaida` INT NOT NULL,
  `DataEntrada` DATE NULL,
  `CodigoSIOE` VARCHAR(50) NULL,
  `Designacao` VARCHAR(255) NULL,
  `LogUser` VARCHAR(255) NULL
);

-- The kinds of a staff member's documents (JAdicionarFicheiros, JTipoCategoriaDocumento); Ativo: offered for new documents.
CREATE TABLE IF NOT EXISTS `TipoCategoriaDocumento` (
  `PK_TipoCategoriaDocumento` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `CategoriaDocumento` VARCHAR(255) NOT NULL,
  `Ativo` TINYINT(1) NOT NULL DEFAULT 1
);

-- The process-number prefixes of the staff exported to SIGE 3.0 (JExportaSige3).
ALTER TABLE `Config`
  ADD COLUMN IF NOT EXISTS `PrefixoProcessoSigeD` VARCHAR(20) NULL,
  ADD COLUMN IF NOT EXISTS `PrefixoProcessoSigeND` VARCHAR(20) NULL;

-- The access-control checks for absences (JFaltasProgramaExternoSIGE): each run, and the days already turned into absences.
CREATE TABLE IF NOT EXISTS `LogControloAcessosSIGE` (
  `PK` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Data` DATETIME NOT NULL,
  `DataInicio` DATE NOT NULL,
  `DataFim` DATE NOT NULL,
  `EndPoint` VARCHAR(255) NULL,
  `Erro` TINYINT(1) NOT NULL,
  `Mensagem` TEXT NULL,
  `LogUser` VARCHAR(255) NULL
);
CREATE TABLE IF NOT EXISTS `LogControloAcessosSIGETratados` (
  `PK` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Pessoal` INT NOT NULL,
  `Dia` DATE NOT NULL,
  `Hora` VARCHAR(50) NULL,
  `UltimaEntrada` VARCHAR(10) NULL,
  `UltimaSaida` VARCHAR(10) NULL,
  `Data` DATETIME NOT NULL,
  `LogUser` VARCHAR(255) NULL
);

-- The school's professional courses and whether their lesson summaries carry hours (JFaltasProgramaExternoSIGE).
ALTER TABLE `Config`
  ADD COLUMN IF NOT EXISTS `TemProfissional` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `ProfissionalSumariosHoraInicioFim` TINYINT(1) NULL;

-- Transfers between schools of this database: the sending school of a record sent, and when (and into which record) the receiving school took it in.
ALTER TABLE `TransferenciasPessoal`
  ADD COLUMN IF NOT EXISTS `CodMISIOrigem` VARCHAR(20) NULL,
  ADD COLUMN IF NOT EXISTS `NomeEscolaOrigem` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DataAceite` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `FK_PessoalRecebido` INT NULL,
  ADD COLUMN IF NOT EXISTS `LogUserAceite` VARCHAR(255) NULL;
