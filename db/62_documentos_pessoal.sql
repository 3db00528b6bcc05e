-- Diversos » Auxílios: the staff's own documents (imported from a zip by process number, or added by JAdicionarFicheiros).
USE Imagens;

ALTER TABLE `DocumentosPessoal`
  ADD COLUMN IF NOT EXISTS `FK_Pessoal` INT NULL,
  ADD COLUMN IF NOT EXISTS `DataDocumento` VARCHAR(20) NULL,
  ADD COLUMN IF NOT EXISTS `Entidade` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Descricao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Documento` LONGBLOB NULL,
  ADD COLUMN IF NOT EXISTS `Titulo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `NomeFicheiro` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FK_TipoCategoriaDocumento` INT NULL,
  ADD COLUMN IF NOT EXISTS `RGPD` TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `Utilizador` VARCHAR(255) NULL;
