-- Staff record: the schools of other municipalities picked for a placement (JEscolherEscola).
USE Pessoal;

CREATE TABLE IF NOT EXISTS `OutrasEscolasEscolhidas` (
  `Fk_EscolaMISI` INT NOT NULL,
  `Fk_AgrupamentoMISI` INT NOT NULL,
  PRIMARY KEY (`Fk_EscolaMISI`, `Fk_AgrupamentoMISI`)
);

-- The months of pay from which a garnishment (a PessoalDescontos row of type 9) was discounted, and how much.
CREATE TABLE IF NOT EXISTS `PessoalPenhoraValoresDescontados` (
  `Pk_PessoalPenhoraValoresDescontados` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Fk_PessoalDesconto` INT NOT NULL,
  `Fk_Pessoal` INT NOT NULL,
  `AnoVencimento` INT NOT NULL,
  `MesVencimento` INT NOT NULL,
  `ValorDescontado` DECIMAL(12,2) NOT NULL DEFAULT 0,
  KEY (`Fk_PessoalDesconto`)
);

-- Changes to and deletions of a service period's absences (JTempoServico), what they were and what they became.
CREATE TABLE IF NOT EXISTS `LogFaltasTempoServico` (
  `PK_LogFaltasTempoServico` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Data` DATETIME NOT NULL,
  `IDFuncionario` INT NOT NULL,
  `AnoDescricao` VARCHAR(20) NULL,
  `FK_PessoalTempoServicoFaltas` INT NULL,
  `Acao` VARCHAR(20) NOT NULL,
  `FaltaAntes` VARCHAR(255) NULL,
  `DiasAntes` DOUBLE NULL,
  `TemposAntes` DOUBLE NULL,
  `DescontarAntes` DOUBLE NULL,
  `FaltaDepois` VARCHAR(255) NULL,
  `DiasDepois` DOUBLE NULL,
  `TemposDepois` DOUBLE NULL,
  `DescontarDepois` DOUBLE NULL,
  `Utilizador` VARCHAR(255) NULL
);
