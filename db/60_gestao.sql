-- Gestão and Diversos menus: the school's location lists, banks, the MISI school registry, settings.
USE Pessoal;

CREATE TABLE IF NOT EXISTS `Me_Concelho` (
  `Pk_MEConcelho` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_MEDistrito` INT NOT NULL,
  `Codigo` CHAR(4) NULL,
  `Concelho` VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS `Me_Freguesia` (
  `Pk_MEFreguesia` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_MEConcelho` INT NOT NULL,
  `Codigo` CHAR(6) NULL,
  `Freguesia` VARCHAR(255) NULL
);
-- The official codes: district DD, municipality DDCC, parish DDCCFF (JAgrupamentosEscolasMISI).
ALTER TABLE `Me_Distrito` ADD COLUMN IF NOT EXISTS `Codigo` CHAR(2) NULL;

-- Banks by the first four digits of a NIB (BancosService.GetSwift).
CREATE TABLE IF NOT EXISTS `Bancos` (
  `CodigoBanco` CHAR(4) NOT NULL PRIMARY KEY,
  `NomeBanco` VARCHAR(255) NULL,
  `Swift` VARCHAR(11) NULL
);
INSERT IGNORE INTO Bancos (CodigoBanco, NomeBanco, Swift) VALUES
  ('0007', 'Novo Banco', 'BESCPTPL'), ('0010', 'Banco BPI', 'BBPIPTPL'), ('0018', 'Banco Santander Totta', 'TOTAPTPL'),
  ('0023', 'Banco ActivoBank', 'ACTVPTPL'), ('0033', 'Banco Comercial Português', 'BCOMPTPL'),
  ('0035', 'Caixa Geral de Depósitos', 'CGDIPTPL'), ('0036', 'Caixa Económica Montepio Geral', 'MPIOPTPL'),
  ('0045', 'Caixa de Crédito Agrícola Mútuo', 'CCCMPTPL'), ('0079', 'Banco BIC Português', 'BPNPPTPL'),
  ('0193', 'Banco CTT', 'CTTVPTPL'), ('0781', 'Direção-Geral do Tesouro e Finanças', 'IGCPPTPL');

INSERT IGNORE INTO Me_Distrito (Pk_MEDistrito, Distrito) VALUES
  (1, 'Aveiro'), (2, 'Beja'), (3, 'Braga'), (4, 'Bragança'), (5, 'Castelo Branco'), (6, 'Coimbra'), (7, 'Évora'),
  (8, 'Faro'), (9, 'Guarda'), (10, 'Leiria'), (11, 'Lisboa'), (12, 'Portalegre'), (13, 'Porto'), (14, 'Santarém'),
  (15, 'Setúbal'), (16, 'Viana do Castelo'), (17, 'Vila Real'), (18, 'Viseu'), (31, 'Ilha da Madeira'),
  (41, 'Ilha de Santa Maria'), (42, 'Ilha de São Miguel'), (43, 'Ilha Terceira'), (44, 'Ilha Graciosa'),
  (45, 'Ilha de São Jorge'), (46, 'Ilha do Pico'), (47, 'Ilha do Faial'), (48, 'Ilha das Flores'), (49, 'Ilha do Corvo');
UPDATE Me_Distrito SET Codigo = LPAD(Pk_MEDistrito, 2, '0') WHERE Codigo IS NULL AND Pk_MEDistrito IN (1,2,3,4,5,6,7,8,9,10,11,12,13,14,15,16,17,18,31,41,42,43,44,45,46,47,48,49);

USE Misi;

-- The MISI registry of schools (DadosEscolaService): mainland and Azores codes.
CREATE TABLE IF NOT EXISTS `EscolasMISI` (
  `Pk_EscolaMISI` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Codigo` VARCHAR(20) NOT NULL,
  `Agrup_ID` VARCHAR(20) NULL,
  `Nome` VARCHAR(255) NULL,
  `Sede` CHAR(1) NULL,
  `Freguesia` VARCHAR(6) NULL,
  `TipoEnsino` INT NULL,
  `Acores` TINYINT(1) NOT NULL DEFAULT 0
);

-- The MISI registry of school clusters (EscolaService).
CREATE TABLE IF NOT EXISTS `AgrupamentosMISI` (
  `Pk_AgrupamentoMISI` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Codigo` VARCHAR(20) NOT NULL,
  `Nome` VARCHAR(255) NULL,
  `Acores` TINYINT(1) NOT NULL DEFAULT 0
);

USE Pessoal;

-- The IRS rate types for back pay offered in MenuConfiguracoes (Config.TipoTaxaIRSRetroativos).
CREATE TABLE IF NOT EXISTS `TiposTaxaIRSRetroativos` (
  `Pk_TipoTaxa` INT NOT NULL PRIMARY KEY,
  `Descricao` VARCHAR(255) NOT NULL
);
INSERT IGNORE INTO TiposTaxaIRSRetroativos (Pk_TipoTaxa, Descricao) VALUES
  (1, 'Taxa do mês a que respeita'), (2, 'Taxa do mês do pagamento');

-- The attachment of the birthday e-mail (one at most).
CREATE TABLE IF NOT EXISTS `ConfigAnexoEmail` (
  `Pk_AnexoEmail` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nome_Anexo` VARCHAR(255) NULL,
  `Anexo` LONGBLOB NULL,
  `Utilizador` VARCHAR(255) NULL,
  `DataAlteracao` DATETIME NULL
);

-- The staff whose biographical record of a school year (its first civil year) is closed (MenuConfiguracoes).
CREATE TABLE IF NOT EXISTS `RegistoBiograficoEncerrado` (
  `Pk_RegistoBiograficoEncerrado` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Pessoal` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Docente` TINYINT(1) NOT NULL,
  `DataEncerramento` DATETIME NULL,
  `Utilizador` VARCHAR(255) NULL,
  UNIQUE KEY `UQ_RegBioEncerrado` (`Fk_Pessoal`, `Ano`)
);

-- Document management (Gestão » Documentos): categories, the school's documents, the staff's personal documents.
CREATE TABLE IF NOT EXISTS `GestaoDocumental_Categorias` (
  `Pk_Categoria` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Designacao` VARCHAR(255) NOT NULL,
  `Fk_SuperCategoria` INT NULL
);
-- The categories a school starts with (no screen makes one); a document is added in one of them.
INSERT INTO GestaoDocumental_Categorias (Designacao) SELECT d FROM (SELECT 'Legislação' AS d UNION ALL SELECT 'Circulares'
  UNION ALL SELECT 'Regulamentos' UNION ALL SELECT 'Outros') c WHERE NOT EXISTS (SELECT 1 FROM GestaoDocumental_Categorias);
CREATE TABLE IF NOT EXISTS `GestaoDocumental_Documentos` (
  `Pk_Documento` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Numero` INT NOT NULL DEFAULT 0,
  `Titulo` VARCHAR(255) NULL,
  `Emissor` VARCHAR(255) NULL,
  `Data` DATETIME NULL,
  `Url` VARCHAR(500) NULL,
  `Fk_Categoria` INT NOT NULL
);
CREATE TABLE IF NOT EXISTS `GestaoDocumental_DocumentosPrivados` (
  `Pk_DocumentoPrivado` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Titulo` VARCHAR(255) NULL,
  `Emissor` VARCHAR(255) NULL,
  `Data` DATETIME NULL,
  `Url` VARCHAR(500) NULL,
  `NifDestinatario` INT NOT NULL,
  `Tipo` INT NOT NULL DEFAULT 0
);

-- The e-mails sent to staff (Diversos » Emails, payroll guides) and their attachments.
CREATE TABLE IF NOT EXISTS `EmailsEnviados` (
  `Pk_EmailEnviado` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Pessoal` INT NOT NULL DEFAULT 0,
  `Fk_Utilizador` INT NOT NULL DEFAULT 0,
  `Utilizador` VARCHAR(255) NULL,
  `DataEnvio` DATETIME NOT NULL,
  `Remetente` VARCHAR(255) NULL,
  `Destinatario` VARCHAR(500) NULL,
  `NomeDestinatario` VARCHAR(255) NULL,
  `Assunto` VARCHAR(500) NULL,
  `Texto` TEXT NULL,
  `Enviado` TINYINT(1) NOT NULL DEFAULT 0,
  `Erro` TEXT NULL,
  `EnderecoIP` VARCHAR(255) NULL
);
-- The deduction slip (GuiasDescontoVencimento) an e-mail delivered (PE36).
ALTER TABLE `EmailsEnviados` ADD COLUMN IF NOT EXISTS `Fk_Guia` INT NULL;
CREATE TABLE IF NOT EXISTS `EmailsEnviadosAnexos` (
  `Pk_EmailEnviadoAnexo` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_EmailEnviado` INT NOT NULL,
  `Nome_Anexo` VARCHAR(255) NULL,
  `Anexo` LONGBLOB NULL
);

-- Settings' history (JLogAlteracoesConfig), the school's policy text, SIGE access points, staff sent to SIGA.
CREATE TABLE IF NOT EXISTS `ConfigLogAlteracoes` (
  `Pk_ConfigLogAlteracoes` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Chave` VARCHAR(100) NOT NULL,
  `ValorAnterior` VARCHAR(255) NULL,
  `ValorNovo` VARCHAR(255) NULL,
  `Utilizador` VARCHAR(255) NULL,
  `Data` DATETIME NOT NULL
);
CREATE TABLE IF NOT EXISTS `ConfigPoliticas` (
  `Fk_Escola` INT NOT NULL PRIMARY KEY,
  `Politica` TEXT NULL,
  `Utilizador` VARCHAR(255) NULL,
  `DataAlteracao` DATETIME NULL
);
CREATE TABLE IF NOT EXISTS `PontosAcessoSIGE` (
  `Pk_PontoAcessoSIGE` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Portal` VARCHAR(255) NULL,
  `Codigo` VARCHAR(50) NOT NULL,
  `Descricao` VARCHAR(255) NULL,
  `Entrada` TINYINT(1) NOT NULL DEFAULT 1
);
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `ExportarParaSIGA` TINYINT(1) NULL;

-- Cycle directors and the teachers of their cycle (MenuDiretorCiclo).
CREATE TABLE IF NOT EXISTS `DiretoresCiclo` (
  `Pk_DiretorCiclo` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Pessoal` INT NOT NULL
);
CREATE TABLE IF NOT EXISTS `DiretoresCicloDocentes` (
  `Pk_DiretorCicloDocente` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_DiretorCiclo` INT NOT NULL,
  `Fk_Pessoal` INT NOT NULL
);

-- The extra rights the users' screen gives beyond the absences' ones (PessoalServiceNew.SaveUtilizadorComPermissaoExtra).
ALTER TABLE IF EXISTS `PermissoesExtraUtilizador`
  ADD COLUMN IF NOT EXISTS `IgnoraGestaoProcessos` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `AcessoAvaliacaoDesempenho` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `PodeVerBotaoFNaListaPessoal` TINYINT(1) NULL;

-- The Ministry of Finance's collection (Gestão » Min. Finanças): one per school and month, its supplements, ratings and exported files.
CREATE TABLE IF NOT EXISTS `ExpMinFinancas` (
  `Pk_ExpMinFinancas` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `CodigoSIOE` VARCHAR(50) NULL,
  `Utilizador` VARCHAR(255) NULL,
  `DataAlteracao` DATETIME NULL,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);
CREATE TABLE IF NOT EXISTS `ExpMinSuplementos` (
  `Pk_ExpMinSuplemento` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_ExpMinFinancas` INT NOT NULL,
  `Fk_Pessoal` INT NOT NULL,
  `Designacao` VARCHAR(255) NULL,
  `Frequencia` INT NOT NULL DEFAULT 12,
  `Montante` DECIMAL(18,2) NOT NULL DEFAULT 0,
  `TipoMovimento` VARCHAR(20) NOT NULL DEFAULT 'Fixo'
);
CREATE TABLE IF NOT EXISTS `ExpMinDesempenho` (
  `Pk_ExpMinDesempenho` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_ExpMinFinancas` INT NOT NULL,
  `Fk_Pessoal` INT NOT NULL,
  `Avaliacao2011` VARCHAR(50) NULL,
  `Avaliacao2012` VARCHAR(50) NULL,
  `Avaliacao2013` VARCHAR(50) NULL
);
CREATE TABLE IF NOT EXISTS `ExpMinLOG` (
  `Pk_ExpMinLOG` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_ExpMinFinancas` INT NOT NULL,
  `FicheiroRemuneracoes` LONGBLOB NULL,
  `FicheiroSuplementos` LONGBLOB NULL,
  `FicheiroDesempenho` LONGBLOB NULL,
  `Utilizador` VARCHAR(255) NULL,
  `Data` DATETIME NOT NULL
);
