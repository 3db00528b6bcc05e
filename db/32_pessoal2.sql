-- Staff record, second part: the schools of other municipalities picked for a placement (JEscolherEscola).
USE Pessoal;

CREATE TABLE IF NOT EXISTS `OutrasEscolasEscolhidas` (
  `Fk_EscolaMISI` INT NOT NULL,
  `Fk_AgrupamentoMISI` INT NOT NULL,
  PRIMARY KEY (`Fk_EscolaMISI`, `Fk_AgrupamentoMISI`)
);
