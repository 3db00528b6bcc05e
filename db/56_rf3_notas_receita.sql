-- The Mod. RF3 funds request (PE074): the request's observations and the revenue notes of a request.
USE Pessoal;

ALTER TABLE `RequisicaoFundos` ADD COLUMN IF NOT EXISTS `Observacoes` TEXT NULL;

CREATE TABLE IF NOT EXISTS `NotasReceita` (
  `PK_NotaReceita` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Escola` INT NOT NULL,
  `Ano` INT NOT NULL,
  `Numero_Requisicao` INT NOT NULL,
  `FF` INT NOT NULL,
  `Valor` DECIMAL(18,2) NOT NULL DEFAULT 0
);

-- An ADM file line entered by hand in JADM (PEADMex's "Registo Manual").
ALTER TABLE `FicheiroADMLinhas` ADD COLUMN IF NOT EXISTS `RegistoManual` TINYINT(1) NOT NULL DEFAULT 0;
