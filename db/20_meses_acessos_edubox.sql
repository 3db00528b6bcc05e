-- Tables and columns the start-up services read (InovarServices: AcessoMenusViewModel,
-- UtilVencimentosService, PermissaoEdubox, GLOBAL_.UtilService, ImagensService).
USE Pessoal;

-- The payroll months of each school; the one marked Activo is the month being processed.
CREATE TABLE IF NOT EXISTS `VencimentosMeses` (
  `PK_VencimentosMeses` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Mes` INT NOT NULL,
  `Activo` TINYINT(1) NOT NULL DEFAULT 0,
  UNIQUE KEY (`Fk_Escola`, `Ano`, `Mes`)
);

-- The school's permission for the eduBOX/SIGA link (one row).
CREATE TABLE IF NOT EXISTS `EduboxConfig` (
  `Pk_EduboxConfig` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Ativo` TINYINT(1) NOT NULL DEFAULT 0,
  `ApiKey` VARCHAR(100) NULL,
  `AtivoParaInovarPessoal` TINYINT(1) NOT NULL DEFAULT 0
);

ALTER TABLE `Config` ADD COLUMN IF NOT EXISTS `AutorizacaoFaltasExecutivo` TINYINT(1) NULL;

USE Imagens;
ALTER TABLE `LogotiposRelatoriosPessoal` ADD COLUMN IF NOT EXISTS `LogotipoME` LONGBLOB NULL;

USE Utilizadores;

-- The rights of each profile on each screen (IConfigureAccess: Grupo = DescMenuPai,
-- NomeDescritivo = DescSubMenu).
CREATE TABLE IF NOT EXISTS `AcessosPerfil` (
  `Pk_AcessosPerfil` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PerfilDaAplicacao` INT NOT NULL,
  `DescMenuPai` VARCHAR(100) NOT NULL,
  `DescSubMenu` VARCHAR(255) NOT NULL,
  `PCriar` TINYINT(1) NOT NULL DEFAULT 0,
  `PEditar` TINYINT(1) NOT NULL DEFAULT 0,
  `PApagar` TINYINT(1) NOT NULL DEFAULT 0,
  `SoLeitura` TINYINT(1) NOT NULL DEFAULT 0,
  UNIQUE KEY (`FK_PerfilDaAplicacao`, `DescMenuPai`, `DescSubMenu`)
);

USE Imagens;

-- The staff members' photos (IdentificaPessoal).
CREATE TABLE IF NOT EXISTS `ImagemPessoal` (
  `PK_ImagemPessoal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Pessoal` INT NOT NULL,
  `Foto` LONGBLOB NULL,
  `Utilizador` VARCHAR(255) NULL,
  `DataAlteracao` DATETIME NULL,
  KEY (`FK_Pessoal`)
);
