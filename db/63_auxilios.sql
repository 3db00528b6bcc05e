-- One-off fixes (Diversos » Auxílios): the CGA situation code set on a month's payroll, and the AEC record duplications.
ALTER TABLE `Vencimentos` ADD COLUMN IF NOT EXISTS `CodigoSituacaoCGA` VARCHAR(2) NULL;

CREATE TABLE IF NOT EXISTS `PessoalDuplicacaoAEC` (
  `PK_PessoalDuplicacaoAEC` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PessoalOrigem` INT NOT NULL,
  `FK_PessoalDuplicado` INT NOT NULL,
  `AnoCivil` INT NOT NULL,
  `LogUser` VARCHAR(255) NULL,
  `Data` DATETIME NOT NULL
);
