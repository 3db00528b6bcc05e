USE Pessoal;
-- Payroll sheets (MenuFolhas): the contract type a computed sheet comes from (-1 for the others), whether the
-- user added it by hand, whether it was imported, and when it was created and last changed.
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `FK_Vinculo` INT NOT NULL DEFAULT -1;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `RegistoManual` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `Importada` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `DataCriacao` DATETIME NULL;
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `DataAlteracao` DATETIME NULL;
-- An employer's social security sheet whose value the SS file corrected.
ALTER TABLE `FolhasVencimentos` ADD COLUMN IF NOT EXISTS `CorrigidaFicheiroSS` TINYINT(1) NOT NULL DEFAULT 0;

-- A multi-currency school's bank file line: the worker's NIF and the currency paid in.
ALTER TABLE `LinhaFicheiroBanco` ADD COLUMN IF NOT EXISTS `NIF_Funcionario` VARCHAR(50) NULL;
ALTER TABLE `LinhaFicheiroBanco` ADD COLUMN IF NOT EXISTS `Moeda` VARCHAR(20) NULL;
