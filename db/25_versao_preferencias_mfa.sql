-- Tables the main window's start reads: the database's version (footer), the users' preferences
-- (dashboard), the RGPD officer (RGPD button), the second-factor decisions (start-up MFA checks).
USE Pessoal;

-- One row per update of the database; the newest is the version shown.
CREATE TABLE IF NOT EXISTS `VersaoBaseDados` (
  `PK_VersaoBaseDados` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Major` INT NOT NULL,
  `Minor` INT NOT NULL,
  `DataActualizacao` DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP
);
INSERT INTO VersaoBaseDados (Major, Minor) SELECT 1, 0 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM VersaoBaseDados);

-- A value kept under a key (for example <PKPessoal>_PREF_DASHBOARD_PESSOAL).
CREATE TABLE IF NOT EXISTS `Preferencias` (
  `Chave` VARCHAR(150) NOT NULL PRIMARY KEY,
  `Valor` TEXT NULL
);

USE RGPD;

-- The users named data protection officers (DPO).
CREATE TABLE IF NOT EXISTS `DPO` (
  `FK_Utilizador` INT NOT NULL PRIMARY KEY
);

USE Utilizadores;

-- Second factor per profile: required with no opt-out, or the supervisor's decision already taken.
CREATE TABLE IF NOT EXISTS `MfaPerfil` (
  `FK_PerfilDaAplicacao` INT NOT NULL PRIMARY KEY,
  `Obrigatorio` TINYINT(1) NOT NULL DEFAULT 0,
  `DecisaoGlobal` TINYINT(1) NULL
);

-- Users made to set up the second factor for an application.
CREATE TABLE IF NOT EXISTS `MfaUtilizador` (
  `FK_Utilizador` INT NOT NULL,
  `FK_Aplicacao` INT NOT NULL,
  `Forcado` TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (`FK_Utilizador`, `FK_Aplicacao`)
);

-- Teachers and non-teaching staff use their own record (Pessoal): the other menus' screens come with no right.
INSERT IGNORE INTO AcessosPerfil (FK_PerfilDaAplicacao, DescMenuPai, DescSubMenu)
  SELECT p.PK_PerfilDaAplicacao, e.Menu, e.Ecra FROM PerfilDaAplicacao p JOIN (
  SELECT 'Vencimentos' AS Menu, 'Abonos' AS Ecra
  UNION ALL SELECT 'Vencimentos', 'ADM' UNION ALL SELECT 'Vencimentos', 'ADSE' UNION ALL SELECT 'Vencimentos', 'Ano/Mês' UNION ALL SELECT 'Vencimentos', 'Banco'
  UNION ALL SELECT 'Vencimentos', 'Caixa Geral de Aposentações' UNION ALL SELECT 'Vencimentos', 'Folhas de Vencimento' UNION ALL SELECT 'Vencimentos', 'Guias' UNION ALL SELECT 'Vencimentos', 'IGEFE'
  UNION ALL SELECT 'Vencimentos', 'IRS Anual' UNION ALL SELECT 'Vencimentos', 'IRS Anual Final' UNION ALL SELECT 'Vencimentos', 'MISI' UNION ALL SELECT 'Vencimentos', 'Requisição de Fundos'
  UNION ALL SELECT 'Vencimentos', 'Segurança Social' UNION ALL SELECT 'Vencimentos', 'Validador' UNION ALL SELECT 'Gestão', 'Balanço Social' UNION ALL SELECT 'Gestão', 'DGAEP'
  UNION ALL SELECT 'Gestão', 'Documentos' UNION ALL SELECT 'Gestão', 'Filtros' UNION ALL SELECT 'Gestão', 'RemunSuplementos' UNION ALL SELECT 'Diversos', 'Configurações'
  UNION ALL SELECT 'Diversos', 'Emails' UNION ALL SELECT 'Diversos', 'Escola' UNION ALL SELECT 'Diversos', 'Exportação Dados' UNION ALL SELECT 'Diversos', 'Exportação Dados » Dados PD / PND'
  UNION ALL SELECT 'Diversos', 'Exportação Dados » IGEFE-SEPA' UNION ALL SELECT 'Diversos', 'Exportação Dados » Municipio' UNION ALL SELECT 'Diversos', 'Exportação Dados » React' UNION ALL SELECT 'Diversos', 'Exportação Dados » Requisição Fundos'
  UNION ALL SELECT 'Diversos', 'Exportação Dados » SIOE' UNION ALL SELECT 'Diversos', 'Fotos' UNION ALL SELECT 'Diversos', 'Tabelas' UNION ALL SELECT 'Diversos', 'Utilizadores'
  ) e WHERE p.FK_Aplicacao = 1 AND p.Nome IN ('Docente', 'Não Docente');

USE Pessoal;

-- The date from which an evaluation lets the teacher move to a step (MenuPessoalIgefe, PE016).
ALTER TABLE `PessoalAvalDesempenhoMobilizaEsc` ADD COLUMN IF NOT EXISTS `DataEscalaoMobiliza` DATETIME NULL;
