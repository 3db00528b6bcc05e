-- Users, applications and profiles (roles) of the sign-in database, as the given SQL names them.
USE Utilizadores;

CREATE TABLE IF NOT EXISTS `Utilizador` (
  `PK_Utilizador` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Login` VARCHAR(255) NOT NULL UNIQUE,
  `Email` VARCHAR(255) NULL,
  `PasswordSalt` VARCHAR(64) NOT NULL,
  `PasswordHash` CHAR(64) NOT NULL,
  `Ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `Bloqueado` TINYINT(1) NOT NULL DEFAULT 0,
  `Comentario` VARCHAR(255) NULL,
  `DataCriacao` DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  `UltimoLogin` DATETIME NULL
);
-- The sign-in before the last one: the header's "Último acesso".
ALTER TABLE `Utilizador` ADD COLUMN IF NOT EXISTS `LoginAnterior` DATETIME NULL;

CREATE TABLE IF NOT EXISTS `Aplicacao` (
  `PK_Aplicacao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nome` VARCHAR(100) NOT NULL UNIQUE
);

CREATE TABLE IF NOT EXISTS `PerfilDaAplicacao` (
  `PK_PerfilDaAplicacao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Nome` VARCHAR(100) NOT NULL,
  `FK_Aplicacao` INT NOT NULL,
  UNIQUE KEY (`FK_Aplicacao`, `Nome`)
);

CREATE TABLE IF NOT EXISTS `UtilizadorNoPerfil` (
  `PK_UtilizadorNoPerfil` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Utilizador` INT NOT NULL,
  `FK_PerfilDaAplicacao` INT NOT NULL,
  UNIQUE KEY (`FK_Utilizador`, `FK_PerfilDaAplicacao`)
);

CREATE TABLE IF NOT EXISTS `PerfisManuais` (
  `PK_PerfisManuais` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PerfilDaAplicacao` INT NOT NULL
);

CREATE TABLE IF NOT EXISTS `NomesUtilizadores` (
  `PK_NomesUtilizadores` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Utilizador` INT NOT NULL,
  `Nome` VARCHAR(255) NOT NULL
);
