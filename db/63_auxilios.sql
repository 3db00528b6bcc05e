-- One-off fixes (Diversos » Auxílios): the CGA situation code set on a month's payroll, and the AEC record duplications.
USE Pessoal;
ALTER TABLE `Vencimentos` ADD COLUMN IF NOT EXISTS `CodigoSituacaoCGA` VARCHAR(2) NULL;

CREATE TABLE IF NOT EXISTS `PessoalDuplicacaoAEC` (
  `PK_PessoalDuplicacaoAEC` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PessoalOrigem` INT NOT NULL,
  `FK_PessoalDuplicado` INT NOT NULL,
  `AnoCivil` INT NOT NULL,
  `LogUser` VARCHAR(255) NULL,
  `Data` DATETIME NOT NULL
);

-- Processes taken out of the lists (JFuncionariosApagados brings them back) and the service-time records whose holidays the auxílio already set.
ALTER TABLE `Pessoal` ADD COLUMN IF NOT EXISTS `Apagado` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `PessoalTempoServico` ADD COLUMN IF NOT EXISTS `FeriasAuxilio` VARCHAR(50) NULL;
